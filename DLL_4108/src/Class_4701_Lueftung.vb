Imports DLL_Structure.Class_Structure
Imports System.Math

''' <summary>
''' This class computes the ventilation part of the residential energy balance. Konstante,
''' DLL_Wohnbau and the two reference flags are set by the caller; Berechnung then runs once per
''' system index and writes into DLL_Wohnbau's result sets.
''' </summary>
Public Class Class_4701_Lueftung

    ''' <summary>
    ''' Must be set before Berechnung. It supplies the primary energy factors, carrier names and
    ''' the heating-period length used below.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Holds the inputs per system index and both result sets; Berechnung writes its results
    ''' back here.
    ''' </summary>
    Public DLL_Wohnbau As DLL_Structure.Class_Structure.VarWohnbau

    ''' <summary>
    ''' True writes to Ergebnisse_Referenzgebaeude instead of Ergebnisse_Projekt.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    ''' <summary>
    ''' Only read when DLL_Referenzgebaeude is True. Then True makes the reference results use
    ''' the project's own ventilation and heating inputs instead of the reference ones.
    ''' </summary>
    Public DLL_Referenz_Anbau As Boolean = False

    Sub Clear()

    End Sub

    ''' <summary>
    ''' Computes one system index. It picks the input and result sets by the reference flags,
    ''' runs the loss and yield steps, derives final and primary energy per m² and in total, and
    ''' writes the result set back.
    ''' </summary>
    Sub Berechnung(Anlagennummer As Single)
        ' The result set chosen below. Every step receives it and hands back its changed version,
        ' and only the assignment after the inner With stores it in DLL_Wohnbau again.
        Dim Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        ' The ventilation inputs for this system index, taken from the project or the reference
        ' arrays depending on the two flags.
        Dim Lueftung As DLL_Structure.Class_Structure.Var4701Lueftung
        ' The heating inputs for the same system index. Only the HR step reads them, for its
        ' carrier and its expenditure factor.
        Dim Heizung As DLL_Structure.Class_Structure.Var4701Heizung

        ' Inside this With a leading dot means DLL_Wohnbau. Inside the nested With below it means
        ' this system's slot of Ergebnisse, which is why the area line there spells out
        ' DLL_Wohnbau.ANutz in full.
        With DLL_Wohnbau
            ' The same flag decides the write-back target at the end, so both tests must stay in
            ' step. Otherwise project results would land in the reference set or the other way
            ' round.
            If DLL_Referenzgebaeude = False Then
                Ergebnisse = .Ergebnisse_Projekt
                Lueftung = .Lueftung(Anlagennummer)
                Heizung = .Heizung(Anlagennummer)
            Else
                ' Reference results. Which inputs fill them is decided by DLL_Referenz_Anbau just
                ' below.
                Ergebnisse = .Ergebnisse_Referenzgebaeude
                ' A Select Case on a Boolean. Both branches read the same system index; only the
                ' source arrays differ.
                Select Case DLL_Referenz_Anbau
                    Case False
                        Lueftung = .Lueftung_Referenzgebaeude(Anlagennummer)
                        Heizung = .Heizung_Referenzgebaeude(Anlagennummer)
                    Case True
                        Lueftung = .Lueftung(Anlagennummer)
                        Heizung = .Heizung(Anlagennummer)
                End Select

            End If


            ' Everything below writes into this system's slot of the local result set. It only
            ' reaches DLL_Wohnbau through the write-back after this With.
            With Ergebnisse.Q_V(Anlagennummer)

                ' The steps only ever set the Fehler flags to True, so this reset has to come
                ' first on every run; without it a flag from an earlier calculation of this
                ' system would stay set.
                Ergebnisse = Fehler_Lueftung_Zuruecksetzen(Ergebnisse, Anlagennummer)

                ' The share of the usable area served by this system; q_l_Anteil is a
                ' percentage. Example: ANutz 200 m² and q_l_Anteil 40 give 80 m². The area
                ' tables in the steps use this share rather than the whole building, so 80 m²
                ' is below their 100 m² floor and sets Fehler_q_L_d.
                .Nutzflaeche = DLL_Wohnbau.ANutz * (Lueftung.q_l_Anteil / 100)

                ' A share of zero or less skips every step and zeroes the outputs instead.
                ' This also keeps the divisions by ANutz inside the steps from seeing zero.
                If .Nutzflaeche > 0 Then


                    ' The steps must run in this order and each returned result set must be
                    ' reassigned before the next call, because later steps read what earlier
                    ' ones stored: FGT and q_h_n from here, q_L_g_WRG from the heat-recovery
                    ' step.
                    Ergebnisse = Berechnung_q_h_n(Lueftung, Ergebnisse, Anlagennummer)          'Entlüftungswärms aus Norm

                    ' Transfer losses come from the inputs alone, so this call needs no value from
                    ' the q_h_n step. It only needs the result set that step handed back.
                    Ergebnisse = Berechnung_q_L_ce(Lueftung, Ergebnisse, Anlagennummer)

                    ' Reads the served area stored above as Nutzflaeche for its area tables and
                    ' may raise Fehler_q_L_d. It needs no value from the two earlier steps.
                    Ergebnisse = Berechnung_q_L_d(Lueftung, Ergebnisse, Anlagennummer)

                    ' Its detailed branch multiplies by FGT, which only Berechnung_q_h_n sets.
                    Ergebnisse = Berechnung_q_L_g_WRG(Lueftung, Ergebnisse, Anlagennummer)

                    ' It reads q_L_g_WRG and q_h_n through qh_m2, so it must follow both.
                    Ergebnisse = Berechnung_q_L_g_WP(Lueftung, Ergebnisse, Anlagennummer)

                    ' e_L_g_HR is derived from the heating results for this system index, so
                    ' the heating part must already have been computed.
                    Ergebnisse = Berechnung_q_L_g_HR(Lueftung, Heizung, Ergebnisse, Anlagennummer)

                    ' Final energy is the yield times its expenditure factor. Example:
                    ' q_L_g_WP 22.0 and e_L_g_WP 0.34 give 7.48. Heat recovery has no term
                    ' here; its share only enters through q_L_g_HE_WRG.
                    .q_L_E_WP = .q_L_g_WP * .e_L_g_WP

                    ' e_L_g_HR is 0 whenever q_l_HR is False in the tabulated procedures, so
                    ' this term is then 0 whatever the yield.
                    .q_L_E_HR = .q_L_g_HR * .e_L_g_HR

                    ' Total final energy of the generators per m². Example: q_L_E_WP 7.48 and
                    ' q_L_E_HR 0 give 7.48.
                    .q_L_E = .q_L_E_WP + .q_L_E_HR


                    ' Each generator uses the factor stored by its own step; a final energy of
                    ' 0 makes the product 0.
                    .q_L_P_WP = .q_L_E_WP * .q_L_g_fP_WP
                    ' Example: q_L_E_HR 2.0 with a q_L_g_fP_HR of 1.1 gives 2.2.
                    .q_L_P_HR = .q_L_E_HR * .q_L_g_fP_HR


                    ' Sum of the two generator parts. The HE part is kept apart in q_L_HE_P and
                    ' only joins in Q_p.
                    .q_L_P = .q_L_P_WP + .q_L_P_HR

                    ' The five HE terms come from the respective steps and are 0 wherever a
                    ' step has no table value for them.
                    .q_L_HE_E = .q_L_g_HE_WRG + .q_L_g_HE_WP + .q_L_g_HE_HR + .q_L_ce_HE + .q_L_d_HE


                    ' The HE terms always use carrier index 10, the same index written to
                    ' q_L_g_Energietraeger_HE below, independent of the generators' carriers.
                    .q_L_HE_fP = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                    ' Uses the fixed HE factor above, not the generators' factors.
                    .q_L_HE_P = .q_L_HE_E * .q_L_HE_fP

                    ' This is the net heat credit of the ventilation: yields minus
                    ' distribution losses, transfer losses and q_h_n. Example: q_L_g_WRG 20.2,
                    ' no WP or HR, q_L_d 2.0, q_L_ce 0 and q_h_n 11.832 give 6.368. It turns
                    ' negative when the losses exceed the yields.
                    .q_H_L = .q_L_g_WRG + .q_L_g_WP + .q_L_g_HR - .q_L_d - .q_L_ce - .q_h_n

                    '----------------------------------------------------------------------
                    'Endenergiebedarf 

                    .Q_f = (.q_L_E + .q_L_HE_E) * .Nutzflaeche

                    '----------------------------------------------------------------------
                    'Primärenergieanteil 

                    .Q_p = (.q_L_P + .q_L_HE_P) * .Nutzflaeche

                    '----------------------------------------------------------------------
                    'Aufteilung für Bericht nach Arten

                    .q_L_E_WP_a = .q_L_E_WP * .Nutzflaeche
                    ' Together with q_L_E_WP_a above, these three add up to Q_f; the three P
                    ' parts below add up to Q_p.
                    .q_L_E_HR_a = .q_L_E_HR * .Nutzflaeche
                    ' Visual Basic names are case-insensitive, so this lowercase spelling
                    ' addresses the same member as an uppercase one would. Example: q_L_HE_E 3.9
                    ' over 80 m² gives 312.
                    .q_l_HE_E_a = .q_L_HE_E * .Nutzflaeche

                    ' Example: q_L_P_WP 8.2 over 80 m² gives 656.
                    .q_L_P_WP_a = .q_L_P_WP * .Nutzflaeche
                    .q_L_P_HR_a = .q_L_P_HR * .Nutzflaeche
                    .q_l_HE_P_a = .q_L_HE_P * .Nutzflaeche

                    '----------------------------------------------------------------------
                    If Lueftung.q_l_verfahren <> 3 Then                        'wenn nicht Verfahren 3 ist


                        ' This branch is chosen by the ventilation procedure q_l_verfahren.
                        ' Outside procedure 3 the names come from the
                        ' carriers the steps stored in the results. A name is only set for a
                        ' generator with final energy above 0, so unused generators appear
                        ' without a carrier.
                        If .q_L_E_WP > 0 Then
                            ' The short name is looked up by the carrier index that
                            ' Berechnung_q_L_g_WP copied from the inputs. The same index chose
                            ' q_L_g_fP_WP there, so the name and the factor shown belong together.
                            .q_L_fP_Name_WP = Konstante.Primaerenergiefaktor(.q_L_g_Energietraeger_WP).Name_Kurz
                        Else
                            ' An empty name marks a generator without final energy in the report.
                            .q_L_fP_Name_WP = ""
                        End If

                        ' q_L_E_HR is the product of the HR yield and e_L_g_HR, so a zero in
                        ' either one leaves the name empty.
                        If .q_L_E_HR > 0 Then
                            ' In the tabulated procedures the HR step took this carrier index from
                            ' the heating inputs, so the name shows the heating generator's
                            ' carrier.
                            .q_L_fP_Name_HR = Konstante.Primaerenergiefaktor(.q_L_g_Energietraeger_HR).Name_Kurz
                        Else
                            .q_L_fP_Name_HR = ""
                        End If

                        ' Written in every run with a positive area, whatever the HE values are,
                        ' so the name appears even when q_L_HE_E is 0.
                        .q_L_fP_Name_HE = Konstante.Primaerenergiefaktor(10).Name_Kurz
                        ' The same fixed index 10 used for q_L_HE_fP.
                        .q_L_g_Energietraeger_HE = 10
                    Else
                        '----------------------------------------------------------------------
                        If .q_L_E_WP > 0 Then
                            ' With ventilation procedure 3 the manufacturer carriers are named,
                            ' and they overwrite the carriers the steps stored in the results.
                            .q_L_fP_Name_WP = Konstante.Primaerenergiefaktor(Lueftung.q_L_g_Hersteller_Energietraeger_WP).Name_Kurz
                        Else
                            ' As in the other branch, a generator without final energy gets no
                            ' name.
                            .q_L_fP_Name_WP = ""
                        End If

                        ' Same rule as for WP: the name is set only when the product of yield and
                        ' factor is above 0.
                        If .q_L_E_HR > 0 Then
                            ' The manufacturer HR carrier is the same index whose factor the HR
                            ' step looked up in procedure 3.
                            .q_L_fP_Name_HR = Konstante.Primaerenergiefaktor(Lueftung.q_L_g_Hersteller_Energietraeger_HR).Name_Kurz
                        Else
                            .q_L_fP_Name_HR = ""
                        End If

                        ' The same fixed carrier index 10 as in the other branch.
                        .q_L_fP_Name_HE = Konstante.Primaerenergiefaktor(10).Name_Kurz
                        ' In procedure 3 the WP and HR steps do not store carrier indices in the
                        ' results. These two assignments are where the results get them, so
                        ' carrier, name and factor all come from the same manufacturer input.
                        .q_L_g_Energietraeger_WP = Lueftung.q_L_g_Hersteller_Energietraeger_WP
                        .q_L_g_Energietraeger_HR = Lueftung.q_L_g_Hersteller_Energietraeger_HR
                        ' The same fixed HE index as outside procedure 3.
                        .q_L_g_Energietraeger_HE = 10
                    End If

                Else
                    ' No served area: every output the report reads is reset, so values from
                    ' an earlier run with a positive share cannot remain.
                    .q_L_g_WRG = 0
                    ' Yields, losses and q_h_n are all set to 0 together, so q_H_L is 0 as well
                    ' and the report shows no credit for this system.
                    .q_L_g_WP = 0
                    .q_L_g_HR = 0

                    .q_L_d = 0
                    .q_L_ce = 0
                    .q_h_n = 0

                    .q_H_L = 0

                    ' The expenditure factors are cleared too, so a product of yield and factor
                    ' read from this slot is 0.
                    .e_L_g_WRG = 0
                    .e_L_g_WP = 0
                    .e_L_g_HR = 0

                    ' Final energy per generator and in total.
                    .q_L_E_WP = 0
                    .q_L_E_HR = 0
                    .q_L_E = 0

                    ' Only the two generator factors are cleared here. The HE factor q_L_HE_fP
                    ' follows further below.
                    .q_L_g_fP_WP = 0
                    .q_L_g_fP_HR = 0



                    .q_L_P_WP = 0
                    .q_L_P_HR = 0
                    .q_L_P = 0

                    ' These three terms, together with the two below, are the five HE terms that
                    ' add up to q_L_HE_E in the positive branch.
                    .q_L_g_HE_WRG = 0
                    .q_L_g_HE_WP = 0
                    .q_L_g_HE_HR = 0

                    .q_L_d_HE = 0
                    .q_L_ce_HE = 0

                    .q_L_HE_E = 0
                    .q_L_HE_fP = 0
                    .q_L_HE_P = 0


                    ' The names are emptied, but the carrier indices q_L_g_Energietraeger_WP, _HR
                    ' and _HE are not among the values reset here and keep what they held.
                    .q_L_fP_Name_WP = ""
                    .q_L_fP_Name_HR = ""
                    .q_L_fP_Name_HE = ""


                    ' nA, FGT and fG come from the q_h_n and WRG steps. Those steps do not
                    ' overwrite them in every case, for example without a system in procedure 0 or
                    ' with a grade index outside 0 and 1, so they are cleared here as well.
                    .FGT = 0
                    .nA = 0
                    .fG = 0

                    .q_H_L = 0
                    ' Totals over the area. With zero area they would come out as 0 anyway, but
                    ' assigning them also clears totals from an earlier run.
                    .Q_f = 0
                    .Q_p = 0

                    ' The per-area report parts. The detailed fan values P_el_Vent, q_Vent, q_Reg
                    ' and q_Vorw are not reset in this branch and keep their last values.
                    .q_L_E_WP_a = 0
                    .q_L_E_HR_a = 0
                    .q_l_HE_E_a = 0

                    .q_L_P_WP_a = 0
                    .q_L_P_HR_a = 0
                    .q_l_HE_P_a = 0

                End If
            End With

            ' The result set was taken as a local value at the start. It has to go back to the
            ' set it was read from, chosen by the same flag.
            If DLL_Referenzgebaeude = False Then
                ' Project results go back to the project set.
                .Ergebnisse_Projekt = Ergebnisse
            Else
                ' Reference results go back to the reference set, whichever inputs
                ' DLL_Referenz_Anbau chose for them.
                .Ergebnisse_Referenzgebaeude = Ergebnisse
            End If

        End With

    End Sub

    ''' <summary>
    ''' Clears the six error flags of this system. The computed values are left as they are.
    ''' </summary>
    Function Fehler_Lueftung_Zuruecksetzen(Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse

        ' Every step function uses this pattern. On an exception a message box shows the message
        ' and stack trace, and the set is returned as far as it was changed, so Berechnung goes on
        ' with the next step instead of stopping.
        Try

            Ergebnisse.Q_V(Anlagennummer).Fehler_q_h_n = False
            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_ce = False
            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = False
            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WRG = False
            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WP = False
            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = False


            ' The caller must reassign the returned set; Berechnung does so before any step runs.
            Return Ergebnisse
        Catch ex As Exception
            ' MsgBox is modal, so the calculation waits until the message is closed.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try
    End Function

    ''' <summary>
    ''' Computes the additional need q_h_n together with the air change nA and the factor FGT
    ''' that later steps reuse. Procedure 0 reads a table by air-change index, 1 uses the
    ''' detailed air change, and 3 takes manufacturer values.
    ''' </summary>
    Function Berechnung_q_h_n(Lueftung As DLL_Structure.Class_Structure.Var4701Lueftung, Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        Dim ANutz As Single
        ANutz = Ergebnisse.Q_V(Anlagennummer).Nutzflaeche

        Try

            ' Procedure 2 matches no Case here, so q_h_n, nA and FGT keep whatever the result set
            ' already holds. The q_L_ce, WP and HR steps handle procedure 2 together with 0 and 1.
            Select Case Lueftung.q_l_verfahren

                ' Standard procedure: every value comes from a fixed table keyed by the air-change
                ' index. A single system flag is enough to charge the table value.
                Case 0                                          'Standardverfahren

                    ' q_h_n is charged only when some ventilation system is present. Without
                    ' one it is 0, and nA and FGT keep whatever the result set already holds.
                    If Lueftung.q_l_Abluftanlage Or Lueftung.q_l_WRG Or Lueftung.q_l_WP Or Lueftung.q_l_HR Then

                        ' Index 0 to 6 maps to nA 0.4 to 1.0 in steps of 0.1, and q_h_n grows
                        ' by 5.916 per step, so index 0 carries no extra need. An index
                        ' outside 0 to 6 changes nothing.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            ' Index 0 is the baseline, nA 0.4, at which the ventilation charges no
                            ' extra need.
                            Case 0
                                Ergebnisse.Q_V(Anlagennummer).q_h_n = 0
                                Ergebnisse.Q_V(Anlagennummer).nA = 0.4


                                ' FGT is 69.6 in every tabulated and detailed case; the
                                ' detailed WRG yield multiplies by it.
                                Ergebnisse.Q_V(Anlagennummer).FGT = 69.6

                            ' The first factor of the formula is 3 * (nA - 0.4). Here that is 3 *
                            ' 0.1 = 0.3, and it rises by 0.3 per index.
                            Case 1
                                Ergebnisse.Q_V(Anlagennummer).q_h_n = 5.916         '0,3 * 0,34 * 20 * 69,6 / 24
                                Ergebnisse.Q_V(Anlagennummer).nA = 0.5
                                Ergebnisse.Q_V(Anlagennummer).FGT = 69.6

                            ' Twice the index-1 value: 2 * 5.916 = 11.832. The WP and HR steps add
                            ' this value to their qh_m2.
                            Case 2
                                Ergebnisse.Q_V(Anlagennummer).q_h_n = 11.832       '0,6 * 0,34 * 20 * 69,6 / 24
                                Ergebnisse.Q_V(Anlagennummer).nA = 0.6
                                Ergebnisse.Q_V(Anlagennummer).FGT = 69.6

                            Case 3
                                Ergebnisse.Q_V(Anlagennummer).q_h_n = 17.748       '0,9 * 0,34 * 20 * 69,6 / 24
                                Ergebnisse.Q_V(Anlagennummer).nA = 0.7
                                Ergebnisse.Q_V(Anlagennummer).FGT = 69.6

                            Case 4
                                Ergebnisse.Q_V(Anlagennummer).q_h_n = 23.664      '1,2 * 0,34 * 20 * 69,6 / 24
                                Ergebnisse.Q_V(Anlagennummer).nA = 0.8
                                Ergebnisse.Q_V(Anlagennummer).FGT = 69.6

                            Case 5
                                Ergebnisse.Q_V(Anlagennummer).q_h_n = 29.58        '1,5 * 0,34 * 20 * 69,6 / 24
                                Ergebnisse.Q_V(Anlagennummer).nA = 0.9
                                Ergebnisse.Q_V(Anlagennummer).FGT = 69.6

                            ' Top of the table: nA 1.0 with 6 * 5.916 = 35.496.
                            Case 6
                                Ergebnisse.Q_V(Anlagennummer).q_h_n = 35.496       '1,8 * 0,34 * 20 * 69,6 / 24
                                Ergebnisse.Q_V(Anlagennummer).nA = 1
                                Ergebnisse.Q_V(Anlagennummer).FGT = 69.6

                        End Select

                    Else

                        Ergebnisse.Q_V(Anlagennummer).q_h_n = 0

                    End If


                ' Example: a detailed air change of 0.75 gives 59.16 * 0.35 = 20.706, which lies
                ' between the table values of indices 3 and 4.
                Case 1                                          'Detailliertes Verfahren

                    If Lueftung.q_l_Abluftanlage Or Lueftung.q_l_WRG Or Lueftung.q_l_WP Or Lueftung.q_l_HR Then

                        ' Same line as the table in procedure 0: 59.16 is 3 * 0.34 * 20 * 69.6
                        ' / 24. Example: nA 0.6 gives 59.16 * 0.2 = 11.832, the value of index
                        ' 2. nA below 0.4 gives a negative value.
                        Ergebnisse.Q_V(Anlagennummer).q_h_n = 59.16 * (Lueftung.q_l_Anlagenluftwechsel_Detailliert - 0.4)
                        ' The stored nA is the detailed input. The detailed WRG yield reads that
                        ' input directly, not this copy.
                        Ergebnisse.Q_V(Anlagennummer).nA = Lueftung.q_l_Anlagenluftwechsel_Detailliert
                        ' Must be set here, because the detailed branch of the WRG step multiplies
                        ' its yield by FGT.
                        Ergebnisse.Q_V(Anlagennummer).FGT = 69.6

                    Else

                        ' Without a system only q_h_n is written; nA and FGT stay as they were.
                        Ergebnisse.Q_V(Anlagennummer).q_h_n = 0

                    End If


                ' Manufacturer values are taken as given, whether or not a system flag is set.
                Case 3                                          'Verfahren Herstellerangaben

                    ' Copied unchanged, without any range check.
                    Ergebnisse.Q_V(Anlagennummer).nA = Lueftung.nA_Hersteller
                    ' In procedure 3 the WRG step takes its yield directly from the manufacturer,
                    ' so this FGT is not multiplied into a yield there.
                    Ergebnisse.Q_V(Anlagennummer).FGT = Lueftung.FGT_Hersteller

                    ' Taken as given. A negative manufacturer value would enter q_H_L and qh_m2
                    ' unchanged.
                    Ergebnisse.Q_V(Anlagennummer).q_h_n = Lueftung.q_h_n_Hersteller

            End Select

            Return Ergebnisse
        Catch ex As Exception
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try
    End Function

    ''' <summary>
    ''' Computes the transfer losses q_L_ce. The tabulated procedures charge them only for WP or
    ''' HR, chosen by arrangement and control index; procedure 3 takes manufacturer values for
    ''' both the loss and its HE part.
    ''' </summary>
    Function Berechnung_q_L_ce(Lueftung As DLL_Structure.Class_Structure.Var4701Lueftung, Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        Dim ANutz As Single
        ANutz = Ergebnisse.Q_V(Anlagennummer).Nutzflaeche

        Try

            ' Procedures 0, 1 and 2 share one table; only procedure 3 differs.
            Select Case Lueftung.q_l_verfahren

                Case 0, 1, 2

                    ' Both values start at 0. The HE part is never set from a table, so in these
                    ' procedures it stays 0.
                    Ergebnisse.Q_V(Anlagennummer).q_L_ce = 0                 'mandatorisch

                    Ergebnisse.Q_V(Anlagennummer).q_L_ce_HE = 0


                    ' Only WP or HR systems get transfer losses; the value grows with the
                    ' control index, for example 2.2, 3.7 and 8.5 for arrangement 0.
                    If Lueftung.q_l_WP Or Lueftung.q_l_HR Then

                        ' An arrangement or control index outside the listed cases leaves
                        ' q_L_ce at the 0 set above.
                        Select Case Lueftung.q_l_Anordnung

                            ' Arrangement 0 gives 2.2, 3.7 and 8.5 for control index 0, 1 and 2.
                            Case 0                                          'Unmittelbarer Anschluss am Kühler


                                Select Case Lueftung.q_l_Regelung

                                    Case 0
                                        Ergebnisse.Q_V(Anlagennummer).q_L_ce = 2.2

                                    Case 1

                                        Ergebnisse.Q_V(Anlagennummer).q_L_ce = 3.7

                                    Case 2

                                        Ergebnisse.Q_V(Anlagennummer).q_L_ce = 8.5

                                End Select

                            ' Arrangement 1 adds 1.1 to each arrangement-0 value: 3.3, 4.8 and
                            ' 9.6.
                            Case 1                                      'Oberflächenwärmetauscher


                                Select Case Lueftung.q_l_Regelung

                                    Case 0
                                        Ergebnisse.Q_V(Anlagennummer).q_L_ce = 3.3

                                    Case 1

                                        Ergebnisse.Q_V(Anlagennummer).q_L_ce = 4.8

                                    Case 2

                                        Ergebnisse.Q_V(Anlagennummer).q_L_ce = 9.6

                                End Select

                        End Select

                    Else

                        ' Repeats the reset from above for the case without WP and HR, so the
                        ' result is 0 either way.
                        Ergebnisse.Q_V(Anlagennummer).q_L_ce = 0
                        Ergebnisse.Q_V(Anlagennummer).q_L_ce_HE = 0

                    End If


                ' Manufacturer values need no system flag. They are taken even when neither WP nor
                ' HR is set.
                Case 3                          'Hersteller

                    Ergebnisse.Q_V(Anlagennummer).q_L_ce = Lueftung.q_L_ce_Hersteller
                    Ergebnisse.Q_V(Anlagennummer).q_L_ce_HE = Lueftung.q_L_ce_Hersteller_HE

            End Select

            Return Ergebnisse
        Catch ex As Exception
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try
    End Function

    ''' <summary>
    ''' Computes the distribution losses q_L_d. The standard procedure interpolates each part's
    ''' loss over the served area and keeps the largest part; the detailed procedure computes
    ''' losses from area-based formulas; procedure 3 takes manufacturer values.
    ''' </summary>
    Function Berechnung_q_L_d(Lueftung As DLL_Structure.Class_Structure.Var4701Lueftung, Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        ' The served area from Berechnung. Every area table below is read at this value, not at
        ' the whole building.
        Dim ANutz As Single
        ANutz = Ergebnisse.Q_V(Anlagennummer).Nutzflaeche

        ' Each qA_ variable holds one part's loss. A part that is absent or has no matching table
        ' keeps its default of 0.
        Dim qA_WRG As Single    'Verlust als Teillastfaktor
        Dim qA_WP As Single     'Verlust als Teillastfaktor
        Dim qA_HR As Single     'Verlust als Teillastfaktor
        ' Position inside the current area interval: 0 at its lower bound and 1 at its upper
        ' bound.
        Dim Anteil As Single

        ' The five table points are Ha at 100, Hmin at 150, Hmax at 200, Hm at 300 and Hg at 500
        ' m². Each table block sets all five before it interpolates.
        Dim Ha As Single
        Dim Hmin As Single
        Dim Hmax As Single
        Dim Hm As Single
        Dim Hg As Single

        Try

            ' Procedure 2 matches no Case here, so q_L_d and q_L_d_HE keep the values already in
            ' the result set.
            Select Case Lueftung.q_l_verfahren


                Case 0                  'Standardverfahren


                    ' Both are reset first. Only the table sets below write q_L_d, and the HE
                    ' part stays 0 in this procedure.
                    Ergebnisse.Q_V(Anlagennummer).q_L_d = 0
                    Ergebnisse.Q_V(Anlagennummer).q_L_d_HE = 0


                    ' q_l_Waermeverlust picks one of three table sets, each with values for
                    ' WRG, WP and HR. Parts that are not present keep their Dim value 0, so
                    ' they drop out of the Max at the end.
                    Select Case Lueftung.q_l_Waermeverlust

                        ' Table set 0. Its WP and HR tables are small; its WRG tables are all 0.
                        Case 0          'ohne Wasser-Luft-Wärmepumpe

                            If Lueftung.q_l_WRG Then


                                ' Grade index 0 or 1 only; any other index leaves qA_WRG at 0.
                                Select Case Lueftung.q_l_Waermebereitstellungsgrad        'Waermebereitstellungsgrad der WRG


                                    ' Every point of this table is 0, so a WRG in set 0 adds 0
                                    ' between 100 and 500 m². Outside that range it still raises
                                    ' Fehler_q_L_d.
                                    Case 0        '65-70%

                                        qA_WRG = 0
                                        Ha = 0
                                        Hmin = 0
                                        Hmax = 0
                                        Hm = 0
                                        Hg = 0


                                        ' Linear interpolation over the served area between
                                        ' the table points 100, 150, 200, 300 and 500 m²,
                                        ' which hold Ha, Hmin, Hmax, Hm and Hg. Select Case
                                        ' takes the first match, so 150 goes to the 100-150
                                        ' line, which ends at Hmin anyway; the curve stays
                                        ' continuous at every bound. Below 100 or above 500 m²
                                        ' the part counts as 0 and Fehler_q_L_d is set.
                                        Select Case ANutz

                                            Case Is < 100

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_WRG = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_WRG = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_WRG = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_WRG = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                    ' All points of this grade are 0 as well, so the same holds as
                                    ' for grade 0.
                                    Case 1        '70-75%

                                        qA_WRG = 0
                                        Ha = 0
                                        Hmin = 0
                                        Hmax = 0
                                        Hm = 0
                                        Hg = 0


                                        Select Case ANutz

                                            Case Is < 100

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_WRG = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_WRG = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_WRG = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_WRG = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                End Select

                            End If


                            ' Only three WP cases have tables: without WRG and with ventilator
                            ' 1, or with WRG grade 0 and either ventilator setting. Any other
                            ' combination leaves qA_WP at 0.
                            If Lueftung.q_l_WP Then              'Wasser-Luft-Wärmepumpe

                                ' Comparison binds tighter than Not, and Not binds tighter than
                                ' And. The test therefore reads as no WRG and ventilator option 1.
                                If Not Lueftung.q_l_WRG And Lueftung.q_l_Ventilator = 1 Then     'ohne zusätzliche WRG und Ventilator zwecks Kühlung

                                    qA_WP = 0
                                    Ha = 1.1
                                    Hmin = 1
                                    Hmax = 0.9
                                    Hm = 0.8
                                    Hg = 0.7

                                    ' Example with these values: ANutz 120 gives Anteil 0.4
                                    ' and qA_WP = 1.1 - 0.1 * 0.4 = 1.06. ANutz 250 gives
                                    ' Anteil 0.5 and 0.9 - 0.1 * 0.5 = 0.85.
                                    Select Case ANutz

                                        Case Is < 100

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        Case 100 To 150

                                            Anteil = (ANutz - 100) / 50
                                            qA_WP = Ha - (Ha - Hmin) * Anteil

                                        Case 150 To 200

                                            Anteil = (ANutz - 150) / 50
                                            qA_WP = Hmin - (Hmin - Hmax) * Anteil

                                        Case 200 To 300

                                            Anteil = (ANutz - 200) / 100
                                            qA_WP = Hmax - (Hmax - Hm) * Anteil

                                        Case 300 To 500

                                            Anteil = (ANutz - 300) / 200
                                            qA_WP = Hm - (Hm - Hg) * Anteil

                                        Case Is > 500

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                    End Select


                                End If

                                ' With a WRG, only grade 0 has WP values; the ventilator
                                ' option chooses between the two tables.
                                If Lueftung.q_l_WRG And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 1 Then     'mit WRG 65-70% und Ventilator zwecks Kühlung

                                    ' Example with these values: ANutz 400 gives Anteil 0.5 and
                                    ' 1.1 - 0.1 * 0.5 = 1.05.
                                    qA_WP = 0
                                    Ha = 1.6
                                    Hmin = 1.4
                                    Hmax = 1.3
                                    Hm = 1.1
                                    Hg = 1

                                    Select Case ANutz

                                        Case Is < 100

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        Case 100 To 150

                                            Anteil = (ANutz - 100) / 50
                                            qA_WP = Ha - (Ha - Hmin) * Anteil

                                        Case 150 To 200

                                            Anteil = (ANutz - 150) / 50
                                            qA_WP = Hmin - (Hmin - Hmax) * Anteil

                                        Case 200 To 300

                                            Anteil = (ANutz - 200) / 100
                                            qA_WP = Hmax - (Hmax - Hm) * Anteil

                                        Case 300 To 500

                                            Anteil = (ANutz - 300) / 200
                                            qA_WP = Hm - (Hm - Hg) * Anteil

                                        Case Is > 500

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                    End Select

                                End If


                                ' Ventilator 0 with WRG grade 0. Hm and Hg are both 1, so the loss
                                ' stays at 1 from 300 to 500 m².
                                If Lueftung.q_l_WRG And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 0 Then     'mit WRG 65-70% und ohne Ventilator zwecks Kühlung

                                    qA_WP = 0
                                    Ha = 1.5
                                    Hmin = 1.3
                                    Hmax = 1.2
                                    Hm = 1
                                    Hg = 1

                                    Select Case ANutz

                                        Case Is < 100

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        Case 100 To 150

                                            Anteil = (ANutz - 100) / 50
                                            qA_WP = Ha - (Ha - Hmin) * Anteil

                                        Case 150 To 200

                                            Anteil = (ANutz - 150) / 50
                                            qA_WP = Hmin - (Hmin - Hmax) * Anteil

                                        Case 200 To 300

                                            Anteil = (ANutz - 200) / 100
                                            qA_WP = Hmax - (Hmax - Hm) * Anteil

                                        Case 300 To 500

                                            Anteil = (ANutz - 300) / 200
                                            qA_WP = Hm - (Hm - Hg) * Anteil

                                        Case Is > 500

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                    End Select


                                End If

                            End If

                            ' HR values depend on the design temperature index; an index other
                            ' than 0 or 1 leaves qA_HR at 0.
                            If Lueftung.q_l_HR Then              'Gegenstrom-Wärmeübertrager (Kreuzstrom)

                                Select Case Lueftung.q_l_Auslegungstemperatur

                                    ' Hm and Hg are both 0.8, so above 300 m² the loss stays flat
                                    ' at 0.8.
                                    Case 0          '15°C Außentemperatur

                                        qA_HR = 0
                                        Ha = 1.2
                                        Hmin = 1
                                        Hmax = 0.9
                                        Hm = 0.8
                                        Hg = 0.8

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_HR = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_HR = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_HR = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_HR = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                    ' Example: ANutz 160 gives Anteil 0.2 and 1.7 - 0.2 * 0.2 =
                                    ' 1.66.
                                    Case 1          '12°C Außentemperatur

                                        qA_HR = 0
                                        Ha = 2
                                        Hmin = 1.7
                                        Hmax = 1.5
                                        Hm = 1.4
                                        Hg = 1.3

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_HR = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_HR = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_HR = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_HR = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                End Select

                            End If

                            '------------------------------------------------------------------------------------

                            Ergebnisse.Q_V(Anlagennummer).q_L_d = Max(qA_WRG, Max(qA_WP, qA_HR))


                            '------------------------------------------------------------------------------
                        Case 1          'mit Wärmepumpe

                            ' In set 1 the WRG tables hold nonzero values, unlike in set 0, so a
                            ' WRG here competes in the Max.
                            If Lueftung.q_l_WRG Then

                                Select Case Lueftung.q_l_Waermebereitstellungsgrad        'Waermebereitstellungsgrad der WRG


                                    ' Example: ANutz 175 gives Anteil 0.5 and 3.5 - 0.6 * 0.5 =
                                    ' 3.2.
                                    Case 0        '65-70%

                                        qA_WRG = 0
                                        Ha = 4.8
                                        Hmin = 3.5
                                        Hmax = 2.9
                                        Hm = 2.2
                                        Hg = 1.7

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_WRG = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_WRG = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_WRG = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_WRG = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                    ' Example: ANutz 400 gives Anteil 0.5 and 2.6 - 0.6 * 0.5 =
                                    ' 2.3.
                                    Case 1        '70-75%

                                        qA_WRG = 0
                                        Ha = 5.6
                                        Hmin = 4.1
                                        Hmax = 3.4
                                        Hm = 2.6
                                        Hg = 2

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_WRG = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_WRG = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_WRG = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_WRG = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select

                                End Select

                            End If

                            If Lueftung.q_l_WP Then              'Wasser-Luft-Wärmepumpe

                                ' Example: ANutz 250 gives Anteil 0.5 and 5.6 - 1.2 * 0.5 = 5.0.
                                If Not Lueftung.q_l_WRG And Lueftung.q_l_Ventilator = 1 Then     'ohne WRG-Anteil und mit Ventilator

                                    qA_WP = 0
                                    Ha = 9
                                    Hmin = 6.7
                                    Hmax = 5.6
                                    Hm = 4.4
                                    Hg = 3.5

                                    Select Case ANutz

                                        Case Is < 100

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        Case 100 To 150

                                            Anteil = (ANutz - 100) / 50
                                            qA_WP = Ha - (Ha - Hmin) * Anteil

                                        Case 150 To 200

                                            Anteil = (ANutz - 150) / 50
                                            qA_WP = Hmin - (Hmin - Hmax) * Anteil

                                        Case 200 To 300

                                            Anteil = (ANutz - 200) / 100
                                            qA_WP = Hmax - (Hmax - Hm) * Anteil

                                        Case 300 To 500

                                            Anteil = (ANutz - 300) / 200
                                            qA_WP = Hm - (Hm - Hg) * Anteil

                                        Case Is > 500

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                    End Select


                                End If

                                ' Example: ANutz 130 gives Anteil 0.6 and 10.2 - 2.6 * 0.6 = 8.64.
                                If Lueftung.q_l_WRG And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 1 Then     'mit WRG 65-70% und Ventilator zwecks Kühlung

                                    qA_WP = 0
                                    Ha = 10.2
                                    Hmin = 7.6
                                    Hmax = 6.3
                                    Hm = 5
                                    Hg = 4

                                    Select Case ANutz

                                        Case Is < 100

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        Case 100 To 150

                                            Anteil = (ANutz - 100) / 50
                                            qA_WP = Ha - (Ha - Hmin) * Anteil

                                        Case 150 To 200

                                            Anteil = (ANutz - 150) / 50
                                            qA_WP = Hmin - (Hmin - Hmax) * Anteil

                                        Case 200 To 300

                                            Anteil = (ANutz - 200) / 100
                                            qA_WP = Hmax - (Hmax - Hm) * Anteil

                                        Case 300 To 500

                                            Anteil = (ANutz - 300) / 200
                                            qA_WP = Hm - (Hm - Hg) * Anteil

                                        Case Is > 500

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                    End Select


                                End If

                                ' Example: ANutz 500 falls into the 300 to 500 line with Anteil 1
                                ' and gives Hg, 3.9. ANutz 501 falls into Is > 500 and gives 0
                                ' with the flag set.
                                If Lueftung.q_l_WRG And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 0 Then     'mit WRG 65-70% und ohne Ventilator zwecks Kühlung

                                    qA_WP = 0
                                    Ha = 9.9
                                    Hmin = 7.4
                                    Hmax = 6.1
                                    Hm = 4.9
                                    Hg = 3.9

                                    Select Case ANutz

                                        Case Is < 100

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        Case 100 To 150

                                            Anteil = (ANutz - 100) / 50
                                            qA_WP = Ha - (Ha - Hmin) * Anteil

                                        Case 150 To 200

                                            Anteil = (ANutz - 150) / 50
                                            qA_WP = Hmin - (Hmin - Hmax) * Anteil

                                        Case 200 To 300

                                            Anteil = (ANutz - 200) / 100
                                            qA_WP = Hmax - (Hmax - Hm) * Anteil

                                        Case 300 To 500

                                            Anteil = (ANutz - 300) / 200
                                            qA_WP = Hm - (Hm - Hg) * Anteil

                                        Case Is > 500

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                    End Select

                                End If

                            End If


                            If Lueftung.q_l_HR Then              'Gegenstrom-Wärmeübertrager (Kreuzstrom)

                                Select Case Lueftung.q_l_Auslegungstemperatur

                                    ' Example: ANutz 200 is caught first by the 150 to 200 line
                                    ' with Anteil 1 and gives Hmax, 5.6.
                                    Case 0          '15°C Außentemperatur

                                        qA_HR = 0
                                        Ha = 9.2
                                        Hmin = 6.8
                                        Hmax = 5.6
                                        Hm = 4.5
                                        Hg = 3.5

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_HR = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_HR = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_HR = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_HR = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                    ' Example: ANutz 100 gives Anteil 0 and so Ha, 11.
                                    Case 1          '12°C Außentemperatur

                                        qA_HR = 0
                                        Ha = 11
                                        Hmin = 8.2
                                        Hmax = 6.9
                                        Hm = 5.5
                                        Hg = 4.4

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_HR = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_HR = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_HR = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_HR = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                End Select

                            End If


                            ' The distribution loss is the largest single part, not the sum.
                            ' Example at 150 m² in this set: qA_WRG 3.5, qA_WP 6.7 and qA_HR
                            ' 6.8 give 6.8.
                            Ergebnisse.Q_V(Anlagennummer).q_L_d = Max(qA_WRG, Max(qA_WP, qA_HR))

                        ' Set 2 has smaller values than set 1 for each part, for example Ha 1.4
                        ' against 4.8 for WRG grade 0.
                        Case 2          'mit Wasser-Luft-Wärmepumpe

                            If Lueftung.q_l_WRG Then

                                Select Case Lueftung.q_l_Waermebereitstellungsgrad        'Waermebereitstellungsgrad der WRG


                                    ' Example: ANutz 350 gives Anteil 0.25 and 0.7 - 0.2 * 0.25 =
                                    ' 0.65.
                                    Case 0        '65-70%

                                        qA_WRG = 0
                                        Ha = 1.4
                                        Hmin = 1
                                        Hmax = 0.8
                                        Hm = 0.7
                                        Hg = 0.5

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_WRG = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_WRG = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_WRG = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_WRG = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                    ' Example: ANutz 180 gives Anteil 0.6 and 1.6 - 0.3 * 0.6 =
                                    ' 1.42.
                                    Case 1        '70-75%

                                        qA_WRG = 0
                                        Ha = 2.2
                                        Hmin = 1.6
                                        Hmax = 1.3
                                        Hm = 1
                                        Hg = 0.8

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_WRG = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_WRG = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_WRG = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_WRG = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_WRG = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                End Select

                            End If

                            If Lueftung.q_l_WP Then              'Wasser-Luft-Wärmepumpe

                                ' Example: ANutz 275 gives Anteil 0.75 and 3 - 0.7 * 0.75 = 2.475.
                                If Not Lueftung.q_l_WRG And Lueftung.q_l_Ventilator = 1 Then     'ohne WRG-Anteil und mit Ventilator

                                    qA_WP = 0
                                    Ha = 5.2
                                    Hmin = 3.7
                                    Hmax = 3
                                    Hm = 2.3
                                    Hg = 1.7

                                    Select Case ANutz

                                        Case Is < 100

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        Case 100 To 150

                                            Anteil = (ANutz - 100) / 50
                                            qA_WP = Ha - (Ha - Hmin) * Anteil

                                        Case 150 To 200

                                            Anteil = (ANutz - 150) / 50
                                            qA_WP = Hmin - (Hmin - Hmax) * Anteil

                                        Case 200 To 300

                                            Anteil = (ANutz - 200) / 100
                                            qA_WP = Hmax - (Hmax - Hm) * Anteil

                                        Case 300 To 500

                                            Anteil = (ANutz - 300) / 200
                                            qA_WP = Hm - (Hm - Hg) * Anteil

                                        Case Is > 500

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                    End Select


                                End If

                                If Lueftung.q_l_WRG And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 1 Then     'mit WRG 65-70% und mit Ventilator 

                                    qA_WP = 0
                                    Ha = 6.7
                                    Hmin = 5.1
                                    Hmax = 4.3
                                    Hm = 3.5
                                    Hg = 2.8

                                    Select Case ANutz

                                        Case Is < 100

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        Case 100 To 150

                                            Anteil = (ANutz - 100) / 50
                                            qA_WP = Ha - (Ha - Hmin) * Anteil

                                        Case 150 To 200

                                            Anteil = (ANutz - 150) / 50
                                            qA_WP = Hmin - (Hmin - Hmax) * Anteil

                                        Case 200 To 300

                                            Anteil = (ANutz - 200) / 100
                                            qA_WP = Hmax - (Hmax - Hm) * Anteil

                                        Case 300 To 500

                                            Anteil = (ANutz - 300) / 200
                                            qA_WP = Hm - (Hm - Hg) * Anteil

                                        Case Is > 500

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                    End Select


                                End If

                                ' The values without the ventilator option lie 0.1 to 0.3 below
                                ' those with it.
                                If Lueftung.q_l_WRG And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 0 Then     'mit WRG 65-70% und ohne Ventilator

                                    qA_WP = 0
                                    Ha = 6.4
                                    Hmin = 4.9
                                    Hmax = 4.1
                                    Hm = 3.3
                                    Hg = 2.7

                                    Select Case ANutz

                                        Case Is < 100

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        Case 100 To 150

                                            Anteil = (ANutz - 100) / 50
                                            qA_WP = Ha - (Ha - Hmin) * Anteil

                                        Case 150 To 200

                                            Anteil = (ANutz - 150) / 50
                                            qA_WP = Hmin - (Hmin - Hmax) * Anteil

                                        Case 200 To 300

                                            Anteil = (ANutz - 200) / 100
                                            qA_WP = Hmax - (Hmax - Hm) * Anteil

                                        Case 300 To 500

                                            Anteil = (ANutz - 300) / 200
                                            qA_WP = Hm - (Hm - Hg) * Anteil

                                        Case Is > 500

                                            qA_WP = 0
                                            Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                    End Select


                                End If

                            End If


                            If Lueftung.q_l_HR Then              'Gegenstrom-Wärmeübertrager (Kreuzstrom)

                                Select Case Lueftung.q_l_Auslegungstemperatur

                                    ' Example: ANutz 150 is caught by the 100 to 150 line with
                                    ' Anteil 1 and gives Hmin, 4.3.
                                    Case 0          '15°C Außentemperatur

                                        qA_HR = 0
                                        Ha = 5.7
                                        Hmin = 4.3
                                        Hmax = 3.6
                                        Hm = 2.9
                                        Hg = 2.3

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_HR = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_HR = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_HR = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_HR = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                    ' Example: ANutz 450 gives Anteil 0.75 and 3.9 - 0.7 * 0.75 =
                                    ' 3.375.
                                    Case 1          '12°C Außentemperatur

                                        qA_HR = 0
                                        Ha = 7.5
                                        Hmin = 5.7
                                        Hmax = 4.8
                                        Hm = 3.9
                                        Hg = 3.2

                                        Select Case ANutz

                                            Case Is < 100

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                            Case 100 To 150

                                                Anteil = (ANutz - 100) / 50
                                                qA_HR = Ha - (Ha - Hmin) * Anteil

                                            Case 150 To 200

                                                Anteil = (ANutz - 150) / 50
                                                qA_HR = Hmin - (Hmin - Hmax) * Anteil

                                            Case 200 To 300

                                                Anteil = (ANutz - 200) / 100
                                                qA_HR = Hmax - (Hmax - Hm) * Anteil

                                            Case 300 To 500

                                                Anteil = (ANutz - 300) / 200
                                                qA_HR = Hm - (Hm - Hg) * Anteil

                                            Case Is > 500

                                                qA_HR = 0
                                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_d = True

                                        End Select


                                End Select

                            End If


                            ' Largest part again, as in the other two table sets.
                            Ergebnisse.Q_V(Anlagennummer).q_L_d = Max(qA_WRG, Max(qA_WP, qA_HR))

                    End Select

                ' The detailed procedure does not interpolate over tables. Only the pure-WRG
                ' cases below produce a value.
                Case 1                              'Detailliertes Verfahren

                    ' Reset first, so every combination the blocks below do not compute keeps
                    ' 0.
                    Ergebnisse.Q_V(Anlagennummer).q_L_d = 0
                    ' The HE part stays 0 throughout this procedure.
                    Ergebnisse.Q_V(Anlagennummer).q_L_d_HE = 0


                    ' Uses the same set index as the standard procedure. Here it chooses the
                    ' temperatures of the formulas.
                    Select Case Lueftung.q_l_Waermeverlust

                        Case 0          'ohne Wasser-Luft-Wärmepumpe

                            ' Only a WRG without WP and HR and with Versorgung 0 is computed
                            ' here.
                            If Lueftung.q_l_WRG And Not Lueftung.q_l_WP And Not Lueftung.q_l_HR And Lueftung.q_l_Versorgung = 0 Then

                                ' These variables are declared inside this block. Each Case branch
                                ' declares its own, so the same names can appear again in the sets
                                ' below.
                                Dim q_A As Single
                                Dim q_Ein As Single
                                Dim q_Aus As Single

                                ' All three stay 0 in this set.
                                q_Aus = 0
                                q_A = 0
                                q_Ein = 0


                                ' All three parts are 0 in this set, so q_L_d stays 0. ANutz
                                ' is above 0 here because Berechnung skips all steps
                                ' otherwise.
                                Ergebnisse.Q_V(Anlagennummer).q_L_d = (q_Aus + q_A + q_Ein) / ANutz

                            End If

                            If Lueftung.q_l_WP And Not Lueftung.q_l_HR Then
                            End If

                            If Lueftung.q_l_HR Then
                            End If

                        Case 1          'mit Wasser-Luft-Wärmepumpe

                            ' Only a pure WRG with Versorgung 0 gets a value. Every other
                            ' combination keeps the 0 from the reset above.
                            If Lueftung.q_l_WRG And Not Lueftung.q_l_WP And Not Lueftung.q_l_HR And Lueftung.q_l_Versorgung = 0 Then


                                ' st_r and st_u only enter the formulas as the difference st_u -
                                ' st_r.
                                Dim st_r As Single      'raumseitige Soll-Temperatur
                                Dim st_u As Single      'Umgebungstemperatur

                                Dim phi_l As Single     'Volumenanteil des (gegrichteten) Luftstromes
                                Dim tau_d_Aus As Single     'Bezugszeitdauer der Heizperiode oder Einflussperiode durch einen Zeitraum von 10 a für Abluftdurchlässe (s. Bild 1) geregelte oder ungeregelte Abluftanlage

                                Dim tau_d_Ein As Single     'Bezugszeitdauer der Heizperiode oder Einflussperiode durch einen Zeitraum von 10 a für Zuluftdurchlass
                                Dim phi_Ein As Single       'Volumenanteil des (gegrichteten) Luftstromes
                                Dim q_Ein As Single         'Verlust durch Einfluss
                                Dim q_Aus As Single         'Verlust durch Abluft
                                Dim q_A As Single           'Verlust durch Infiltration

                                Dim Tau_d_Aus_a As Single
                                Dim Tau_d_Ein_a As Single

                                ' Only the difference st_u - st_r enters the formulas, here
                                ' 15.
                                st_r = 5                                            'raumseitige Soll-Temperatur
                                st_u = 20                                           'Umgebungstemperatur
                                q_Aus = 0
                                ' Air-volume share. The same 0.45 is used as phi_Ein for the
                                ' second term.
                                phi_l = 0.45                                        'geregelte Zu- und Abluftanlage ohne Wärmerückgewinnung
                                ' Grows with the served area: 150 m² gives 13 and 300 m² gives
                                ' 16.
                                tau_d_Aus = 10 + 0.02 * ANutz
                                Tau_d_Aus_a = 1

                                ' Example at 100 m²: tau_d_Aus is 12, so q_Aus = 0.001 * 0.45
                                ' * 12 * 15 * 24 = 1.944 times the heating-period length.
                                q_Aus = 0.001 * phi_l * tau_d_Aus * (st_u - st_r) * Tau_d_Aus_a * Konstante.Dauer_Heizperiode_4701_10 * 24       'Verlust durch Abluft


                                ' q_A stays 0, so only q_Aus and q_Ein add up to q_L_d.
                                q_A = 0         'Verlust durch Infiltration
                                q_Ein = 0


                                phi_Ein = 0.45                      'geregelte Zu- und Abluftanlage
                                ' Always 2.5 below tau_d_Aus: 100 m² gives 9.5 and 300 m² gives
                                ' 13.5.
                                tau_d_Ein = 7.5 + 0.02 * ANutz
                                Tau_d_Ein_a = 1

                                ' Same form as q_Aus with tau_d_Ein. At 100 m², tau_d_Ein is
                                ' 9.5 and q_Ein is 1.539 times the heating-period length, so
                                ' q_L_d = (1.944 + 1.539) / 100 = 0.03483 times that length.
                                q_Ein = 0.001 * phi_Ein * tau_d_Ein * (st_u - st_r) * Tau_d_Ein_a * Konstante.Dauer_Heizperiode_4701_10 * 24     'Verlust durch Einfluss



                                ' Dividing the sum by the served area gives a loss per m². ANutz
                                ' cannot be 0 here.
                                Ergebnisse.Q_V(Anlagennummer).q_L_d = (q_Aus + q_A + q_Ein) / ANutz

                            End If

                            If Lueftung.q_l_WP And Not Lueftung.q_l_HR Then


                            End If

                            If Lueftung.q_l_HR Then
                            End If

                        Case 2          'mit Wasser-Luft-Wärmepumpe

                            ' The same condition as in set 1. Only the temperature st_r differs.
                            If Lueftung.q_l_WRG And Not Lueftung.q_l_WP And Not Lueftung.q_l_HR And Lueftung.q_l_Versorgung = 0 Then


                                Dim st_r As Single      'raumseitige Soll-Temperatur
                                Dim st_u As Single      'Umgebungstemperatur

                                Dim phi_l As Single     'Volumenanteil des (gegrichteten) Luftstromes
                                Dim tau_d_Aus As Single     'Bezugszeitdauer der Heizperiode oder Einflussperiode durch einen Zeitraum von 10 a für Abluftdurchlässe (s. Bild 1) geregelte oder ungeregelte Abluftanlage

                                Dim tau_d_Ein As Single     'Bezugszeitdauer der Heizperiode oder Einflussperiode durch einen Zeitraum von 10 a für Zuluftdurchlass
                                Dim phi_Ein As Single       'Volumenanteil des (gegrichteten) Luftstromes
                                Dim q_Ein As Single         'Verlust durch Einfluss
                                Dim q_Aus As Single         'Verlust durch Abluft
                                Dim q_A As Single           'Verlust durch Infiltration

                                Dim Tau_d_Aus_a As Single
                                Dim Tau_d_Ein_a As Single

                                ' Same formulas as the set above but with a 7 K difference (20
                                ' - 13) instead of 15 K, so each loss is 7/15 of the value
                                ' there.
                                st_r = 13                                            'raumseitige Soll-Temperatur
                                ' Example at 100 m²: q_Aus = 0.001 * 0.45 * 12 * 7 * 24 = 0.9072
                                ' and q_Ein = 0.7182, both times the heating-period length. q_L_d
                                ' is then 0.016254 times that length.
                                st_u = 20                                           'Umgebungstemperatur
                                q_Aus = 0
                                phi_l = 0.45                                        'geregelte Zu- und Abluftanlage ohne Wärmerückgewinnung
                                tau_d_Aus = 10 + 0.02 * ANutz
                                Tau_d_Aus_a = 1

                                q_Aus = 0.001 * phi_l * tau_d_Aus * (st_u - st_r) * Tau_d_Aus_a * Konstante.Dauer_Heizperiode_4701_10 * 24       'Verlust durch Abluft


                                q_A = 0         'Verlust durch Infiltration
                                q_Ein = 0


                                phi_Ein = 0.45                      'geregelte Zu- und Abluftanlage
                                tau_d_Ein = 7.5 + 0.02 * ANutz
                                Tau_d_Ein_a = 1

                                q_Ein = 0.001 * phi_Ein * tau_d_Ein * (st_u - st_r) * Tau_d_Ein_a * Konstante.Dauer_Heizperiode_4701_10 * 24     'Verlust durch Einfluss



                                ' Per m², as in the set above.
                                Ergebnisse.Q_V(Anlagennummer).q_L_d = (q_Aus + q_A + q_Ein) / ANutz

                            End If

                            If Lueftung.q_l_WP And Not Lueftung.q_l_HR Then


                            End If

                            If Lueftung.q_l_HR Then
                            End If

                    End Select

                ' Procedure 3 ignores the table sets and system flags entirely.
                Case 3                              'Verfahren Herstellerangaben

                    ' Manufacturer values for the loss and its HE part replace the reset
                    ' values.
                    Ergebnisse.Q_V(Anlagennummer).q_L_d = Lueftung.q_L_d_Hersteller
                    Ergebnisse.Q_V(Anlagennummer).q_L_d_HE = Lueftung.q_L_d_Hersteller_HE

            End Select

            Return Ergebnisse
        Catch ex As Exception
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try
    End Function

    ''' <summary>
    ''' Computes the heat-recovery yield q_L_g_WRG, its factor fG and the HE for fans, control
    ''' and preheating. Procedure 0 reads tables by grade and air-change index, procedure 1
    ''' computes from efficiency and fan power, and procedure 3 takes manufacturer values.
    ''' </summary>
    Function Berechnung_q_L_g_WRG(Lueftung As DLL_Structure.Class_Structure.Var4701Lueftung, Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        Dim ANutz As Single
        ' The served area. Only the control-power term of the detailed procedure divides by it.
        ANutz = Ergebnisse.Q_V(Anlagennummer).Nutzflaeche

        Try

            ' Procedure 2 matches no Case here, so fG, q_L_g_WRG, e_L_g_WRG and q_L_g_HE_WRG keep
            ' the values already stored.
            Select Case Lueftung.q_l_verfahren

                Case 0


                    ' fG is 0.95 for grade 0 and 0.91 for grade 1, and it is set even without
                    ' a WRG.
                    Select Case Lueftung.q_l_Waermebereitstellungsgrad

                        ' A grade index other than 0 or 1 leaves fG as it was stored.
                        Case 0
                            Ergebnisse.Q_V(Anlagennummer).fG = 0.95

                        Case 1

                            Ergebnisse.Q_V(Anlagennummer).fG = 0.91
                    End Select


                    ' Reset first, so a missing WRG or an index outside the tables yields 0.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 0


                    ' The table values already contain fG, so the fG set above is not multiplied
                    ' in here.
                    If Lueftung.q_l_WRG Then

                        Select Case Lueftung.q_l_Waermebereitstellungsgrad
                            Case 0

                                ' The table equals 0.85 * 69.6 * eta * nA * fG of the detailed
                                ' branch with eta 0.6 for grade 0 and 0.8 for grade 1.
                                ' Examples: index 0 (nA 0.4) with grade 0 gives 59.16 * 0.6 *
                                ' 0.4 * 0.95 = 13.5; index 1 (nA 0.5) with grade 1 gives 59.16
                                ' * 0.8 * 0.5 * 0.91 = 21.5.
                                Select Case Lueftung.q_l_Anlagenluftwechsel


                                    Case 0

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 13.5

                                    Case 1

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 16.9

                                    Case 2

                                        ' Index 2 (nA 0.6): 59.16 * 0.6 * 0.95 = 33.72 per unit
                                        ' nA, times 0.6 gives 20.23, stored as 20.2. Each index
                                        ' adds about 3.37.
                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 20.2

                                    Case 3

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 23.6

                                    Case 4

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 27

                                    Case 5

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 30.3

                                    Case 6

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 33.7

                                End Select

                            Case 1

                                ' Grade 1 adds about 4.31 per index, that is 59.16 * 0.8 * 0.91 *
                                ' 0.1.
                                Select Case Lueftung.q_l_Anlagenluftwechsel


                                    Case 0

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 17.2

                                    Case 1

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 21.5

                                    Case 2

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 25.8

                                    Case 3

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 30.1

                                    Case 4

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 34.5

                                    Case 5

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 38.8

                                    Case 6

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 43.1

                                End Select

                        End Select


                    End If

                    '----------------------------------------------------------------------------------------

                    Ergebnisse.Q_V(Anlagennummer).e_L_g_WRG = 0

                    ' The HE starts at 0. It stays 0 when neither the exhaust table nor any
                    ' Versorgung block applies.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 0

                    ' Base HE value for an exhaust system, by ventilator index and air-change
                    ' index. The Versorgung blocks below overwrite it whenever one of them
                    ' matches.
                    If Lueftung.q_l_Abluftanlage Then

                        ' A ventilator index other than 0 or 1 leaves the exhaust HE at 0.
                        Select Case Lueftung.q_l_Ventilator

                            ' Ventilator 0 runs from 1.1 to 2.8 over indices 0 to 6.
                            Case 0


                                Select Case Lueftung.q_l_Anlagenluftwechsel


                                    Case 0

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 1.1

                                    Case 1

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 1.4

                                    Case 2

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 1.7

                                    Case 3

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 1.9

                                    Case 4

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.2

                                    Case 5

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.5

                                    Case 6

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.8

                                End Select

                            ' Ventilator 1 lies 0.2 to 0.5 above ventilator 0 at the same index.
                            Case 1

                                Select Case Lueftung.q_l_Anlagenluftwechsel


                                    Case 0

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 1.3

                                    Case 1

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 1.7

                                    Case 2

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2

                                    Case 3

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.3

                                    Case 4

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.7

                                    Case 5

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3

                                    Case 6

                                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.3

                                End Select

                        End Select


                    End If



                    ' These blocks are tested in sequence and each assigns outright. Their
                    ' conditions exclude each other, but any one that matches replaces the
                    ' exhaust-system value set above.
                    If Lueftung.q_l_Versorgung = 0 And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 1 And Not Lueftung.q_l_WP And Lueftung.q_l_WRG Then             'o. Wärmepumpe , WRG 65-70% mit Ventilator

                        ' Example: with the exhaust flag also set, ventilator 1 and index 2 first
                        ' give 2.0 above. This block then replaces it with 3.3.
                        Select Case Lueftung.q_l_Anlagenluftwechsel


                            Case 0

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.2

                            Case 1

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.7

                            Case 2

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.3

                            Case 3

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.8

                            Case 4

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.4

                            Case 5

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.9

                            Case 6

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.4

                        End Select

                    End If

                    ' Without the ventilator option the values lie 0.5 to 1.1 below those of the
                    ' block above.
                    If Lueftung.q_l_Versorgung = 0 And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 0 And Not Lueftung.q_l_WP And Lueftung.q_l_WRG Then             'o. Wärmepumpe , WRG 65-70% o. Ventilator

                        Select Case Lueftung.q_l_Anlagenluftwechsel


                            Case 0

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 1.7

                            Case 1

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.2

                            Case 2

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.6

                            Case 3

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3

                            Case 4

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.5

                            Case 5

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.9

                            Case 6

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.3

                        End Select

                    End If


                    ' Grade 1 without the ventilator option. Its values equal those of the next
                    ' block.
                    If Lueftung.q_l_Versorgung = 0 And Lueftung.q_l_Waermebereitstellungsgrad = 1 And Lueftung.q_l_Ventilator = 0 And Not Lueftung.q_l_WP And Lueftung.q_l_WRG Then             'o. Wärmepumpe , WRG 70-75% o. Ventilator

                        Select Case Lueftung.q_l_Anlagenluftwechsel


                            Case 0

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.6

                            Case 1

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.3

                            Case 2

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.9

                            Case 3

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.6

                            Case 4

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.2

                            Case 5

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.9

                            Case 6

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 6.6

                        End Select

                    End If

                    ' Grade 1 has the same values with and without the ventilator option.
                    If Lueftung.q_l_Versorgung = 0 And Lueftung.q_l_Waermebereitstellungsgrad = 1 And Lueftung.q_l_Ventilator = 1 And Not Lueftung.q_l_WP And Lueftung.q_l_WRG Then             'o. Wärmepumpe , WRG 70-75% mit Ventilator

                        Select Case Lueftung.q_l_Anlagenluftwechsel


                            Case 0

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.6

                            Case 1

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.3

                            Case 2

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.9

                            Case 3

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.6

                            Case 4

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.2

                            Case 5

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.9

                            Case 6

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 6.6

                        End Select

                    End If

                    ' WP with WRG grade 0. A WRG of grade 1 combined with a WP matches no block,
                    ' so it keeps the exhaust value or 0.
                    If Lueftung.q_l_Versorgung = 0 And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 1 And Lueftung.q_l_WP And Lueftung.q_l_WRG Then             'Wärmepumpe , WRG 65-70% mit Ventilator

                        Select Case Lueftung.q_l_Anlagenluftwechsel


                            Case 0

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.6

                            Case 1

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.3

                            Case 2

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.9

                            Case 3

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.6

                            Case 4

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.2

                            Case 5

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.9

                            Case 6

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 6.5

                        End Select

                    End If

                    ' The same combination without the ventilator option.
                    If Lueftung.q_l_Versorgung = 0 And Lueftung.q_l_Waermebereitstellungsgrad = 0 And Lueftung.q_l_Ventilator = 0 And Lueftung.q_l_WP And Lueftung.q_l_WRG Then             'Wärmepumpe , WRG 65-70% o. Ventilator

                        Select Case Lueftung.q_l_Anlagenluftwechsel


                            Case 0

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.3

                            Case 1

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.8

                            Case 2

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.4

                            Case 3

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4

                            Case 4

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.5

                            Case 5

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.1

                            Case 6

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.7

                        End Select

                    End If


                    ' No WRG is present here, but the HE is still stored in q_L_g_HE_WRG.
                    If Lueftung.q_l_Versorgung = 0 And Lueftung.q_l_Ventilator = 1 And Lueftung.q_l_WP And Not Lueftung.q_l_WRG Then             'Wärmepumpe


                        Select Case Lueftung.q_l_Anlagenluftwechsel


                            Case 0

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.6

                            Case 1

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.2

                            Case 2

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.9

                            Case 3

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.5

                            Case 4

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.2

                            Case 5

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.8

                            Case 6

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 6.4

                        End Select

                    End If

                    ' WP without WRG and without the ventilator option.
                    If Lueftung.q_l_Versorgung = 0 And Lueftung.q_l_Ventilator = 0 And Lueftung.q_l_WP And Not Lueftung.q_l_WRG Then             'Wärmepumpe


                        Select Case Lueftung.q_l_Anlagenluftwechsel


                            Case 0

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.2

                            Case 1

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 2.8

                            Case 2

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.3

                            Case 3

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.9

                            Case 4

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.4

                            Case 5

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5

                            Case 6

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.6

                        End Select

                    End If

                    ' Versorgung 1 without WP uses one table for every grade and ventilator
                    ' setting.
                    If Lueftung.q_l_Versorgung = 1 And Not Lueftung.q_l_WP And Lueftung.q_l_WRG Then             'o. Wärmepumpe


                        ' Requires a WRG. Versorgung 1 together with a WP matches no block.
                        Select Case Lueftung.q_l_Anlagenluftwechsel


                            Case 0

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 3.8

                            Case 1

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 4.8

                            Case 2

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 5.7

                            Case 3

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 6.7

                            Case 4

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 7.6

                            Case 5

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 8.6

                            Case 6

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 9.5

                        End Select

                    End If


                ' In the detailed procedure, efficiency, air change and fan power come from
                ' the detailed inputs instead of index tables.
                Case 1                          '4108-10-10

                    ' When frost operation is not accounted for, the efficiency is scaled by
                    ' 0.91 everywhere below: in fG, in the yield, in the fan-power threshold
                    ' and in the preheating temperature.
                    Dim Korrekturfaktor_Frostbetrieb As Single = 1

                    ' When frost operation is accounted for, the factor stays 1 and the efficiency
                    ' enters unscaled.
                    If Not Lueftung.q_l_Detail_Frostbetrieb_beruecksichtigt Then

                        Korrekturfaktor_Frostbetrieb = 0.91

                    End If

                    ' fG drops by 0.02 for every 0.1 of effective efficiency above 0.6, so 0.6
                    ' gives 0.95 and 0.8 gives 0.91, the two tabulated values. Example with
                    ' frost factor 0.91 and efficiency 0.8: 0.728 gives 0.95 - 0.128 * 0.2 =
                    ' 0.9244. Efficiencies below 0.6 give fG above 0.95.
                    Ergebnisse.Q_V(Anlagennummer).fG = 0.95 - (Korrekturfaktor_Frostbetrieb * Lueftung.q_l_Waermebereitstellungsgrad_Detailliert - 0.6) * 10 * 0.02


                    ' Reset before the WRG check, so a system without WRG gets a yield of 0.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 0

                    If Lueftung.q_l_WRG Then
                        ' 0.85 * FGT equals 59.16 when FGT is 69.6, the same constant as in
                        ' the detailed q_h_n. Example: efficiency 0.8, frost factor 1, nA 0.5
                        ' and fG 0.91 give 59.16 * 0.8 * 0.5 * 0.91 = 21.53. FGT must already
                        ' have been set by Berechnung_q_h_n.
                        Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = 0.85 * Ergebnisse.Q_V(Anlagennummer).FGT * (Korrekturfaktor_Frostbetrieb * Lueftung.q_l_Waermebereitstellungsgrad_Detailliert) * Lueftung.q_l_Anlagenluftwechsel_Detailliert * Ergebnisse.Q_V(Anlagennummer).fG

                    End If


                    ' In this procedure e_L_g_WRG stays 0.
                    Ergebnisse.Q_V(Anlagennummer).e_L_g_WRG = 0

                    ' Overwritten below by the exhaust block or the WRG block when one of them
                    ' applies. A WRG with WP and no exhaust system keeps 0.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = 0


                    ' cLuft multiplies the fan-power term of q_Vent and the preheating term of
                    ' q_Vorw.
                    Dim cLuft As Single = 2.5         '  Wärmekapazität   in Wattstunden pro Kubikmeter und Kelvin (Wh/(m³K))
                    ' Stays 0 throughout this function, so the factor (1 + fvent_Aussenluft) is 1.
                    Dim fvent_Aussenluft As Single = 0            'Anteil der volumenbezogenen Leistung für Außenluft
                    ' Changed only for protection mode 2 in the WRG block, so exhaust systems
                    ' always use 1.
                    Dim Korrekturfaktor_Laufzeitfaktor As Single = 1        '1 = Ventilator läuft ungeregelt die ganze Heizperiode, 0,85 Intervallbetrieb, 0,75 Nachtabschaltung
                    ' Stays 0 unless preheating is computed for protection mode 0.
                    Dim deltaT_Lüftungsanlagen As Single = 0


                    ' Fan power for exhaust-only systems is 0.25 or 0.30 by ventilator index,
                    ' unless an explicit value is given below.
                    If Lueftung.q_l_Abluftanlage Then

                        ' With an index other than 0 or 1 and no explicit value, P_el_Vent keeps
                        ' whatever the result set already held.
                        Select Case Lueftung.q_l_Ventilator                                                 'Ventilator

                            Case 0                                                                          '0,25 W/(m³/h)

                                Ergebnisse.Q_V(Anlagennummer).P_el_Vent = 0.25

                            Case 1                                                                          '0,30 W/(m³/h)

                                Ergebnisse.Q_V(Anlagennummer).P_el_Vent = 0.3

                        End Select



                        ' An explicit volume-related fan power replaces the default taken from
                        ' the ventilator index.
                        If Lueftung.q_l_Detail_Volumenbezogene_Ventilatorleistung_Check Then

                            ' The explicit value replaces the default for any ventilator index.
                            Ergebnisse.Q_V(Anlagennummer).P_el_Vent = Lueftung.q_l_Detail_Volumenbezogene_Ventilatorleistung

                        End If

                        ' Reset so the assignment below is the only source of q_Vent.
                        Ergebnisse.Q_V(Anlagennummer).q_Vent = 0

                        ' The fan energy per m². Example: P_el_Vent 0.3, nA 0.5 and the other
                        ' factors at their defaults give 0.001 * 0.3 * 2.5 * 0.5 * 24 = 0.009
                        ' times the heating-period length.
                        Ergebnisse.Q_V(Anlagennummer).q_Vent = 0.001 * (1 + fvent_Aussenluft) * Ergebnisse.Q_V(Anlagennummer).P_el_Vent * cLuft * Lueftung.q_l_Anlagenluftwechsel_Detailliert * Konstante.Dauer_Heizperiode_4701_10 * 24 * Korrekturfaktor_Laufzeitfaktor


                        ' With the flag True no control power is charged and q_Reg stays 0.
                        Ergebnisse.Q_V(Anlagennummer).q_Reg = 0


                        ' Control power is added only when this flag is False. Dividing by
                        ' ANutz turns the system total into a per-m² value. Example: 5 over
                        ' 100 m² gives 0.001 * 5 * 24 / 100 = 0.0012 times the heating-period
                        ' length.
                        If Not Lueftung.q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt Then

                            Ergebnisse.Q_V(Anlagennummer).q_Reg = 0.001 * Lueftung.q_l_Detail_Leistungsbedarf_Regelung * Konstante.Dauer_Heizperiode_4701_10 * 24 / ANutz

                        End If


                        ' Exhaust systems get no preheating term.
                        Ergebnisse.Q_V(Anlagennummer).q_Vorw = 0


                        ' The HE is the sum of the fan, control and preheating parts;
                        ' preheating is 0 for exhaust-only systems.
                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = Ergebnisse.Q_V(Anlagennummer).q_Vent + Ergebnisse.Q_V(Anlagennummer).q_Reg + Ergebnisse.Q_V(Anlagennummer).q_Vorw

                    End If

                    ' A WRG system without WP recomputes all three parts and overwrites the
                    ' exhaust-system HE from the block above.
                    If Lueftung.q_l_WRG And Not Lueftung.q_l_WP Then


                        ' A Versorgung index other than 0 or 1 leaves P_el_Vent as before,
                        ' possibly the exhaust value set just above.
                        Select Case Lueftung.q_l_Versorgung                                                 'Versorgung

                            Case 0


                                ' Versorgung 0 gives 0.38 or 0.48, depending on the ventilator
                                ' option and on the effective efficiency.
                                Select Case Lueftung.q_l_Ventilator                                         '0,38 W/(m³/h)

                                    Case 0

                                        Ergebnisse.Q_V(Anlagennummer).P_el_Vent = 0.38

                                        ' The higher fan power applies from an effective
                                        ' efficiency of 0.8. With frost factor 0.91, an
                                        ' efficiency of 0.85 gives 0.7735 and stays at 0.38,
                                        ' while 0.88 gives 0.8008 and switches to 0.48.
                                        If Korrekturfaktor_Frostbetrieb * Lueftung.q_l_Waermebereitstellungsgrad_Detailliert >= 0.8 Then '0,48 W/(m³/h)

                                            Ergebnisse.Q_V(Anlagennummer).P_el_Vent = 0.48

                                        End If

                                    ' With the ventilator option the higher power applies
                                    ' regardless of efficiency.
                                    Case 1                                                                  '0,48 W/(m³/h)

                                        Ergebnisse.Q_V(Anlagennummer).P_el_Vent = 0.48

                                End Select

                            ' Versorgung 1 gives 0.7 without and 0.85 with the ventilator option.
                            Case 1


                                Select Case Lueftung.q_l_Ventilator

                                    Case 0                                                                  '0,7 W/(m³/h)

                                        Ergebnisse.Q_V(Anlagennummer).P_el_Vent = 0.7

                                    Case 1                                                                  '0,85 W/(m³/h)

                                        Ergebnisse.Q_V(Anlagennummer).P_el_Vent = 0.85

                                End Select

                        End Select


                        ' An explicit value replaces every default set above.
                        If Lueftung.q_l_Detail_Volumenbezogene_Ventilatorleistung_Check Then

                            Ergebnisse.Q_V(Anlagennummer).P_el_Vent = Lueftung.q_l_Detail_Volumenbezogene_Ventilatorleistung

                        End If


                        ' Reset so that only the assignment below sets q_Vent.
                        Ergebnisse.Q_V(Anlagennummer).q_Vent = 0

                        ' Only protection mode 2 uses the given runtime factor; every other
                        ' mode keeps the 1 from the Dim above.
                        If Lueftung.q_l_Detail_Schutz_Einfrieren = 2 Then

                            ' Example: a runtime factor of 0.75 scales q_Vent to three quarters of
                            ' its value at factor 1.
                            Korrekturfaktor_Laufzeitfaktor = Lueftung.q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator

                        End If

                        ' Same formula as for exhaust systems, now with the WRG fan power and
                        ' the runtime factor. Example: 0.48, nA 0.5 and runtime 0.85 give
                        ' 0.001 * 0.48 * 2.5 * 0.5 * 24 * 0.85 = 0.01224 times the
                        ' heating-period length.
                        Ergebnisse.Q_V(Anlagennummer).q_Vent = 0.001 * (1 + fvent_Aussenluft) * Ergebnisse.Q_V(Anlagennummer).P_el_Vent * cLuft * Lueftung.q_l_Anlagenluftwechsel_Detailliert * Konstante.Dauer_Heizperiode_4701_10 * 24 * Korrekturfaktor_Laufzeitfaktor


                        ' As for exhaust systems, q_Reg is added only when the flag is False.
                        Ergebnisse.Q_V(Anlagennummer).q_Reg = 0


                        If Not Lueftung.q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt Then

                            Ergebnisse.Q_V(Anlagennummer).q_Reg = 0.001 * Lueftung.q_l_Detail_Leistungsbedarf_Regelung * Konstante.Dauer_Heizperiode_4701_10 * 24 / ANutz

                        End If


                        ' Reset so that protection modes other than 0 charge no preheating.
                        Ergebnisse.Q_V(Anlagennummer).q_Vorw = 0


                        ' Preheating energy is charged only for protection mode 0; otherwise
                        ' q_Vorw stays 0.
                        If Lueftung.q_l_Detail_Schutz_Einfrieren = 0 Then


                            ' An explicit limit temperature replaces the default derived from the
                            ' efficiency.
                            If Lueftung.q_l_Detail_Grenz_Temperatur_Check Then

                                ' The lookup returns 0 for a temperature outside -10 to 2, and
                                ' q_Vorw is then 0.
                                deltaT_Lüftungsanlagen = Berechnung_q_L_Gradtagszahl(Lueftung.q_l_Detail_Grenz_Temperatur)

                            Else

                                ' The default limit temperature is 20 - 18 divided by the
                                ' effective efficiency. Example: 0.8 gives -2.5, which falls
                                ' into -3 To -2 and returns 1.2. An effective efficiency of 0
                                ' divides a Single by zero, which gives negative infinity;
                                ' that matches no range, so the value returned is 0.
                                deltaT_Lüftungsanlagen = Berechnung_q_L_Gradtagszahl(20 - 18 / (Korrekturfaktor_Frostbetrieb * Lueftung.q_l_Waermebereitstellungsgrad_Detailliert))

                            End If

                            ' Example: deltaT 1.2 and nA 0.5 give 0.34 * 2.5 * 1.2 * 0.5 =
                            ' 0.51.
                            Ergebnisse.Q_V(Anlagennummer).q_Vorw = 0.34 * cLuft * deltaT_Lüftungsanlagen * Lueftung.q_l_Anlagenluftwechsel_Detailliert

                        End If

                        ' The sum replaces any HE the exhaust block set above for the same system.
                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = Ergebnisse.Q_V(Anlagennummer).q_Vent + Ergebnisse.Q_V(Anlagennummer).q_Reg + Ergebnisse.Q_V(Anlagennummer).q_Vorw

                    End If

                ' Manufacturer values replace fG, yield, expenditure factor and HE at once; no
                ' table or flag is touched.
                Case 3                          'Hersteller

                    ' Manufacturer values are taken as given, without any range check.
                    Ergebnisse.Q_V(Anlagennummer).fG = Lueftung.fG_Hersteller
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG = Lueftung.q_L_g_Hersteller_WRG
                    Ergebnisse.Q_V(Anlagennummer).e_L_g_WRG = Lueftung.e_L_g_Hersteller_WRG
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WRG = Lueftung.q_L_g_Hersteller_HE_WRG

            End Select

            Return Ergebnisse

        Catch ex As Exception
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try
    End Function

    ''' <summary>
    ''' Returns the table value for a limit temperature between -10 and 2; anything outside that
    ''' range returns 0. Select Case uses the first Case that matches, so shared bounds such as
    ''' 0 or -1 get the value of the range listed earlier, the warmer one.
    ''' </summary>
    Function Berechnung_q_L_Gradtagszahl(Aussentemperatur As Single) As Single
        ' Starts at 0, which is what the caller gets for any temperature outside the listed
        ' ranges.
        Dim Gradtagszahl As Single = 0
        ' Each Case is an inclusive range, checked from the warmest down, and the first match
        ' wins.
        Select Case Aussentemperatur

            ' Example: 1.5 gives 4.13, and 1 itself lands here too.
            Case 1 To 2

                Gradtagszahl = 4.13

            Case 0 To 1

                Gradtagszahl = 3.11

            ' Example: -0.5 gives 2.32. The bound 0 itself is caught by 0 To 1 above and gives
            ' 3.11.
            Case -1 To 0

                Gradtagszahl = 2.32

            Case -2 To -1

                Gradtagszahl = 1.68

            Case -3 To -2

                Gradtagszahl = 1.2

            Case -4 To -3

                Gradtagszahl = 0.86

            Case -5 To -4

                Gradtagszahl = 0.63

            Case -6 To -5

                Gradtagszahl = 0.47

            Case -7 To -6

                Gradtagszahl = 0.36

            Case -8 To -7

                Gradtagszahl = 0.26

            Case -9 To -8

                Gradtagszahl = 0.19

            ' Coldest range: -10 gives 0.13, and anything colder returns 0.
            Case -10 To -9

                Gradtagszahl = 0.13

            Case 1

                Gradtagszahl = 5.52

        End Select

        Return Gradtagszahl
    End Function

    ''' <summary>
    ''' Computes the heat-pump yield q_L_g_WP with its expenditure factor and carrier. The
    ''' tabulated procedures interpolate over qh_m2 by WRG presence, WP type and air-change
    ''' index; procedure 3 takes manufacturer values.
    ''' </summary>
    Function Berechnung_q_L_g_WP(Lueftung As DLL_Structure.Class_Structure.Var4701Lueftung, Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        Dim ANutz As Single
        ANutz = Ergebnisse.Q_V(Anlagennummer).Nutzflaeche
        ' Position inside the current qh_m2 interval.
        Dim Anteil As Single

        ' A to H are locals starting at 0. Only the table block that applies fills them.
        Dim A As Single
        Dim B As Single
        Dim C As Single
        Dim D As Single
        Dim E As Single
        Dim F As Single
        Dim G As Single
        Dim H As Single

        Try


            ' Any procedure value other than 0 to 3 matches no Case and keeps the stored values.
            Select Case Lueftung.q_l_verfahren

                ' Procedures 1 and 2 use the same index tables as procedure 0; the detailed air
                ' change is not read in this step.
                Case 0, 1, 2

                    ' Reset first, so no WP or a combination without a table gives 0.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = 0
                    Ergebnisse.Q_V(Anlagennummer).e_L_g_WP = 0
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WP = 0

                    ' This lookup runs even when no WP is present, so q_L_g_Energietraeger_WP
                    ' must always hold a valid index for Primaerenergiefaktor.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_fP_WP = Konstante.Primaerenergiefaktor(Lueftung.q_L_g_Energietraeger_WP).PE_Faktor_Erneuerbarer_Anteil

                    ' Copied so that Berechnung can name the WP carrier outside procedure 3.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_Energietraeger_WP = Lueftung.q_L_g_Energietraeger_WP

                    '--------------------------------------------------------------------------------------------
                    '4108-10c
                    Ergebnisse.Q_V(Anlagennummer).e_L_g_WP = 0

                    ' The factor is 0.28 without WRG and 0.34 with WRG. Without a WP it stays
                    ' 0, so q_L_E_WP is 0 regardless of the yield.
                    If Lueftung.q_l_WP Then

                        ' A Select Case on the Boolean WRG flag.
                        Select Case Lueftung.q_l_WRG

                            Case False
                                ' Example: a yield of 22.0 with factor 0.28 gives q_L_E_WP 6.16.
                                Ergebnisse.Q_V(Anlagennummer).e_L_g_WP = 0.28

                            Case True

                                Ergebnisse.Q_V(Anlagennummer).e_L_g_WP = 0.34

                        End Select

                    End If


                    ' qh_m2 is the demand at which the WP tables below are read: Q_h_m2 minus
                    ' the WRG yield plus q_h_n. Example: 45 - 20.2 + 11.832 = 36.632. Both
                    ' subtracted and added values come from earlier steps, so this step must
                    ' follow them.
                    Dim qh_m2 As Single

                    '15°C
                    qh_m2 = Ergebnisse.Q_h_m2 - Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG + Ergebnisse.Q_V(Anlagennummer).q_h_n

                    ' A to H are the yields at qh_m2 15, 20, 30, 40, 50, 60, 70 and 80. An
                    ' air-change index outside 0 to 6 leaves them at their Dim value 0, which
                    ' gives a yield of 0 without an error flag. The four blocks exclude each
                    ' other by WRG and WP type, so only one fills A to H.
                    If Lueftung.q_l_WRG And Lueftung.q_l_WP And Lueftung.q_l_WP_Typ = 1 Then

                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 15.3
                                B = 19.1
                                C = 24.9
                                D = 28.7
                                E = 31.4
                                F = 33.5
                                G = 34.5
                                H = 35.1


                            Case 1

                                A = 15.3
                                B = 19.7
                                C = 27.05
                                D = 32.35
                                E = 36.35
                                F = 39.4
                                G = 41.55
                                H = 43.1

                            Case 2

                                A = 15.3
                                B = 20.3
                                C = 29.2
                                D = 36
                                E = 41.3
                                F = 45.3
                                G = 48.6
                                H = 51.1

                            Case 3

                                A = 17.85
                                B = 20.55
                                C = 29.75
                                D = 37.75
                                E = 44.2
                                F = 49.35
                                G = 53.5
                                H = 57

                            Case 4

                                A = 20.4
                                B = 20.8
                                C = 30.3
                                D = 39.5
                                E = 47.1
                                F = 53.4
                                G = 58.4
                                H = 62.9

                            Case 5

                                A = 22.9
                                B = 23.4
                                C = 30.3
                                D = 39.9
                                E = 48.5
                                F = 55.85
                                G = 61.95
                                H = 67.1

                            Case 6

                                A = 25.4
                                B = 26
                                C = 30.3
                                D = 40.3
                                E = 49.9
                                F = 58.3
                                G = 65.5
                                H = 71.3

                        End Select


                        ' Linear interpolation between the two neighbouring points. A bound
                        ' such as 20 is caught by the lower range, which ends at the same
                        ' value. Example: air-change index 0 and qh_m2 25 give 19.1 + (24.9 -
                        ' 19.1) * 0.5 = 22.0. Outside 15 to 80 the yield is 0 and
                        ' Fehler_q_L_g_WP is set.
                        Select Case qh_m2

                            ' Below 15 the table has no value, so the yield becomes 0 and the flag
                            ' is raised.
                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WP = True

                            ' Only the first interval is 5 wide, so Anteil divides by 5 here and
                            ' by 10 in every other interval.
                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WP = True

                        End Select

                    End If


                    '-----------------------------------------------------------------------------
                    If Lueftung.q_l_WRG And Lueftung.q_l_WP And Lueftung.q_l_WP_Typ = 0 Then

                        ' Example: index 2 with qh_m2 36.632 gives Anteil 0.6632 and 27.2 + (32.3
                        ' - 27.2) * 0.6632 = 30.58.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 14.1
                                B = 16.4
                                C = 19.9
                                D = 22.2
                                E = 23
                                F = 23.7
                                G = 24.4
                                H = 24.8


                            Case 1

                                A = 14.75
                                B = 18.2
                                C = 23.55
                                D = 27.25
                                E = 29.5
                                F = 31.3
                                G = 32.85
                                H = 33.55

                            Case 2

                                A = 15.4
                                B = 20
                                C = 27.2
                                D = 32.3
                                E = 36
                                F = 38.9
                                G = 41.3
                                H = 42.3

                            Case 3

                                A = 16.4
                                B = 20.15
                                C = 28.55
                                D = 35.05
                                E = 40.05
                                F = 44
                                G = 47.25
                                H = 49.3

                            Case 4

                                A = 17.4
                                B = 20.3
                                C = 29.9
                                D = 37.8
                                E = 44.1
                                F = 49.1
                                G = 53.2
                                H = 56.3

                            Case 5

                                A = 19.95
                                B = 21.6
                                C = 30.1
                                D = 38.95
                                E = 46.35
                                F = 52.45
                                G = 57.55
                                H = 61.5

                            Case 6

                                A = 22.5
                                B = 22.9
                                C = 30.3
                                D = 40.1
                                E = 48.6
                                F = 55.8
                                G = 61.9
                                H = 66.7

                        End Select


                        Select Case qh_m2

                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WP = True

                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WP = True

                        End Select

                    End If

                    '--------------------------------------------------------------------------------
                    If Not Lueftung.q_l_WRG And Lueftung.q_l_WP And Lueftung.q_l_WP_Typ = 1 Then

                        ' Example: index 4 with qh_m2 45 gives 40.6 + (50.3 - 40.6) * 0.5 = 45.45.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 15.3
                                B = 20.1
                                C = 28.1
                                D = 33.9
                                E = 38.2
                                F = 41.5
                                G = 44.3
                                H = 46.2


                            Case 1

                                A = 17.75
                                B = 20.35
                                C = 29.15
                                D = 36.65
                                E = 42.6
                                F = 47.35
                                G = 51.35
                                H = 54.35

                            Case 2

                                A = 20.2
                                B = 20.6
                                C = 30.2
                                D = 39.4
                                E = 47
                                F = 53.2
                                G = 58.4
                                H = 62.5

                            Case 3

                                A = 23.55
                                B = 24
                                C = 30.25
                                D = 40
                                E = 48.65
                                F = 56.25
                                G = 62.65
                                H = 67.8

                            Case 4

                                A = 26.9
                                B = 27.4
                                C = 30.3
                                D = 40.6
                                E = 50.3
                                F = 59.3
                                G = 66.9
                                H = 73.1

                            Case 5

                                A = 30.25
                                B = 30.85
                                C = 33.05
                                D = 40.55
                                E = 50.75
                                F = 60.35
                                G = 69
                                H = 75.95

                            Case 6

                                A = 33.6
                                B = 34.3
                                C = 35.8
                                D = 40.5
                                E = 51.2
                                F = 61.4
                                G = 71.1
                                H = 78.8

                        End Select


                        Select Case qh_m2

                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WP = True

                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WP = True

                        End Select

                    End If


                    '--------------------------------------------------------------------------
                    If Not Lueftung.q_l_WRG And Lueftung.q_l_WP And Lueftung.q_l_WP_Typ = 0 Then

                        ' Example: index 1 with qh_m2 17 gives Anteil 0.4 and 16.25 + 3.55 * 0.4 =
                        ' 17.67.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 15.3
                                B = 19.3
                                C = 25.3
                                D = 29.3
                                E = 32.1
                                F = 34.3
                                G = 35.5
                                H = 36.1


                            Case 1

                                A = 16.25
                                B = 19.8
                                C = 27.6
                                D = 33.45
                                E = 38
                                F = 41.55
                                G = 44.15
                                H = 46

                            Case 2

                                A = 17.2
                                B = 20.3
                                C = 29.9
                                D = 37.6
                                E = 43.9
                                F = 48.8
                                G = 52.8
                                H = 55.9

                            Case 3

                                A = 20.55
                                B = 22.35
                                C = 30.15
                                D = 39
                                E = 46.65
                                F = 53
                                G = 58.3
                                H = 62.5

                            Case 4

                                A = 23.9
                                B = 24.4
                                C = 30.4
                                D = 40.4
                                E = 49.4
                                F = 57.2
                                G = 63.8
                                H = 69.1

                            Case 5

                                A = 27.25
                                B = 27.8
                                C = 31.55
                                D = 40.55
                                E = 50.1
                                F = 59
                                G = 66.65
                                H = 72.95

                            Case 6

                                A = 30.6
                                B = 31.2
                                C = 32.7
                                D = 40.7
                                E = 50.8
                                F = 60.8
                                G = 69.5
                                H = 76.8

                        End Select


                        Select Case qh_m2

                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WP = True

                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_WP = True

                        End Select
                    End If

                    ' The tabulated procedures charge no HE for the WP; only procedure 3 can
                    ' supply one.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WP = 0


                Case 3                          'Hersteller

                    ' Manufacturer yield, factor and HE replace the table path entirely.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_WP = Lueftung.q_L_g_Hersteller_WP
                    Ergebnisse.Q_V(Anlagennummer).e_L_g_WP = Lueftung.e_L_g_Hersteller_WP
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_WP = Lueftung.q_L_g_Hersteller_HE_WP

                    ' In procedure 3 the factor comes from the manufacturer carrier. The
                    ' carrier index in the results is written by Berechnung only when the
                    ' ventilation procedure is 3.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_fP_WP = Konstante.Primaerenergiefaktor(Lueftung.q_L_g_Hersteller_Energietraeger_WP).PE_Faktor_Erneuerbarer_Anteil

            End Select

            Return Ergebnisse
        Catch ex As Exception
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try
    End Function

    ''' <summary>
    ''' Computes the yield q_L_g_HR of the HR generator with its expenditure factor. The tables
    ''' depend on WP, WRG, WP type or WRG grade and air-change index, and several combinations
    ''' have extra upper limits on qh_m2.
    ''' </summary>
    Function Berechnung_q_L_g_HR(Lueftung As DLL_Structure.Class_Structure.Var4701Lueftung, Heizung As DLL_Structure.Class_Structure.Var4701Heizung, Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        Dim ANutz As Single
        ANutz = Ergebnisse.Q_V(Anlagennummer).Nutzflaeche
        Dim Anteil As Single

        Dim A As Single
        Dim B As Single
        Dim C As Single
        Dim D As Single
        Dim E As Single
        Dim F As Single
        Dim G As Single
        Dim H As Single


        Try


            Select Case Lueftung.q_l_verfahren

                ' Procedures 1 and 2 also read the index tables of procedure 0 in this step.
                Case 0, 1, 2

                    ' Reset first, so the yield, factor and HE are 0 unless a branch below
                    ' sets them.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                    Ergebnisse.Q_V(Anlagennummer).e_L_g_HR = 0
                    ' HE stays 0 in these procedures; only procedure 3 supplies one.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_HR = 0

                    If Lueftung.q_l_HR = True Then


                        ' Heating carrier index 10 gives factor 1; any other carrier gives 1.2
                        ' times the heating generator's e_H_g_1. Example: 1.1 becomes 1.32.
                        ' That value is read from Ergebnisse.Q_H for this system index, so it
                        ' must be present before this step runs.
                        Select Case Heizung.q_h_g_Energietraeger_1

                            ' Heating carrier 10, the same index used for the HE carrier, gives a
                            ' factor of exactly 1.
                            Case 10

                                Ergebnisse.Q_V(Anlagennummer).e_L_g_HR = 1

                            Case Else

                                ' Read from the heating results Q_H within the same result set.
                                Ergebnisse.Q_V(Anlagennummer).e_L_g_HR = 1.2 * Ergebnisse.Q_H(Anlagennummer).e_H_g_1


                        End Select

                    Else
                        ' Without HR the factor is 0, so q_L_E_HR is 0 however large the yield.
                        Ergebnisse.Q_V(Anlagennummer).e_L_g_HR = 0

                    End If


                    ' The carrier is read from the Heizung passed in, the same one e_L_g_HR
                    ' above uses.
                    Lueftung.q_L_g_Energietraeger_HR = Heizung.q_h_g_Energietraeger_1
                    ' This lookup runs for procedures 0 to 2 with or without HR, so the heating
                    ' carrier must always be a valid index for Primaerenergiefaktor.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_fP_HR = Konstante.Primaerenergiefaktor(Lueftung.q_L_g_Energietraeger_HR).PE_Faktor_Erneuerbarer_Anteil
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_Energietraeger_HR = Lueftung.q_L_g_Energietraeger_HR


                    '15°C

                    Dim qh_m2 As Single

                    ' The same qh_m2 as in the WP step. Example: 45 - 20.2 + 11.832 = 36.632.
                    qh_m2 = Ergebnisse.Q_h_m2 - Ergebnisse.Q_V(Anlagennummer).q_L_g_WRG + Ergebnisse.Q_V(Anlagennummer).q_h_n

                    ' The ElseIf chain tests WRG with WP before WP alone and WRG alone, and
                    ' the first matching branch decides. Zeros in a table mark qh_m2 points
                    ' where this combination has no HR yield.
                    If Lueftung.q_l_HR And Lueftung.q_l_WRG And Lueftung.q_l_WP And Lueftung.q_l_WP_Typ = 1 Then

                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 0
                                B = 1.2
                                C = 5.5
                                D = 10.4
                                E = 0
                                F = 0
                                G = 0
                                H = 0

                            Case 1

                                A = 0
                                B = 0.6
                                C = 2.75
                                D = 7.65
                                E = 0
                                F = 0
                                G = 0
                                H = 0

                            Case 2

                                A = 0
                                B = 0
                                C = 0
                                D = 4.9
                                E = 9.8
                                F = 15.3
                                G = 0
                                H = 0

                            Case 3

                                A = 0
                                B = 0
                                C = 0
                                D = 2.45
                                E = 7.15
                                F = 12
                                G = 0
                                H = 0

                            Case 4

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 4.5
                                F = 8.7
                                G = 14
                                H = 0

                            Case 5

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 2.25
                                F = 6.2
                                G = 10.95
                                H = 0


                            Case 6

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 3.7
                                G = 7.9
                                H = 12.5

                        End Select

                        ' Example for air-change index 0: qh_m2 35 gives 5.5 + (10.4 - 5.5) *
                        ' 0.5 = 7.95.
                        Select Case qh_m2

                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                        End Select

                        ' Upper limits per air-change index on top of the 15 to 80 range.
                        ' Above them the yield is set to 0 and the flag is raised, even where
                        ' the interpolation gave a positive value. Index 6 has no extra limit
                        ' in this combination.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0, 1

                                ' Example: index 0 with qh_m2 45 would interpolate to 10.4 +
                                ' (0 - 10.4) * 0.5 = 5.2, but this limit turns it into 0 with
                                ' the flag set.
                                If qh_m2 > 40 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                            ' Example: index 2 with qh_m2 55 gives 9.8 + (15.3 - 9.8) * 0.5 =
                            ' 12.55. That is not above 60, so it is kept.
                            Case 2, 3

                                If qh_m2 > 60 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                            ' Example: index 4 with qh_m2 65 gives 8.7 + 5.3 * 0.5 = 11.35, which
                            ' this limit keeps.
                            Case 4, 5

                                If qh_m2 > 70 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If


                        End Select


                    ElseIf Lueftung.q_l_HR And Lueftung.q_l_WRG And Lueftung.q_l_WP And Lueftung.q_l_WP_Typ = 0 Then

                        ' Example: index 0 with qh_m2 25 gives 4 + 6.5 * 0.5 = 7.25, which the
                        ' limit of 30 keeps.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 0
                                B = 4
                                C = 10.5
                                D = 0
                                E = 0
                                F = 0
                                G = 0
                                H = 0

                            Case 1

                                A = 0
                                B = 2
                                C = 5.25
                                D = 0
                                E = 0
                                F = 0
                                G = 0
                                H = 0

                            Case 2

                                A = 0
                                B = 0
                                C = 0
                                D = 8.7
                                E = 15.1
                                F = 0
                                G = 0
                                H = 0

                            Case 3

                                A = 0
                                B = 0
                                C = 0
                                D = 4.35
                                E = 11.35
                                F = 0
                                G = 0
                                H = 0

                            Case 4

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 7.6
                                F = 13.2
                                G = 0
                                H = 0

                            Case 5

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 3.8
                                F = 9.7
                                G = 0
                                H = 0


                            Case 6

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 6.2
                                G = 11.6
                                H = 0

                        End Select

                        Select Case qh_m2

                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                        End Select


                        ' In this combination index 6 is limited as well, at 70.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            ' These limits are 10 lower than for WP type 1 at the same indices.
                            Case 0, 1

                                If qh_m2 > 30 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                            Case 2, 3

                                If qh_m2 > 50 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                            Case 4, 5

                                If qh_m2 > 60 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If
                            Case 6

                                If qh_m2 > 70 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                        End Select


                        '15°C

                    ElseIf Lueftung.q_l_HR And Not Lueftung.q_l_WRG And Lueftung.q_l_WP And Lueftung.q_l_WP_Typ = 1 Then


                        ' Index 6 is all zeros here, so between 15 and 80 it yields 0 without
                        ' raising the flag.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 0
                                B = 0
                                C = 0
                                D = 6.8
                                E = 12.5
                                F = 0
                                G = 0
                                H = 0

                            Case 1

                                A = 0
                                B = 0
                                C = 0
                                D = 3.4
                                E = 6.25
                                F = 0
                                G = 0
                                H = 0

                            Case 2

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 3.4
                                G = 9
                                H = 14.3

                            Case 3

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 1.7
                                G = 4.5
                                H = 9.25

                            Case 4

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 0
                                G = 0
                                H = 4.2

                            Case 5

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 0
                                G = 0
                                H = 2.1

                            Case 6

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 0
                                G = 0
                                H = 0

                        End Select

                        Select Case qh_m2

                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                        End Select

                        ' Only indices 0 and 1 have an extra limit in this combination.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            ' Example: index 0 with qh_m2 45 gives 6.8 + 5.7 * 0.5 = 9.65, which
                            ' the limit of 50 keeps.
                            Case 0, 1

                                If qh_m2 > 50 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                        End Select


                    ElseIf Lueftung.q_l_HR And Not Lueftung.q_l_WRG And Lueftung.q_l_WP And Lueftung.q_l_WP_Typ = 0 Then


                        ' Example: index 2 with qh_m2 55 gives 6.5 + 6.9 * 0.5 = 9.95, which the
                        ' limit of 60 keeps.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 0
                                B = 0
                                C = 0
                                D = 11.4
                                E = 0
                                F = 0
                                G = 0
                                H = 0

                            Case 1

                                A = 0
                                B = 0
                                C = 0
                                D = 5.7
                                E = 0
                                F = 0
                                G = 0
                                H = 0

                            Case 2

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 6.5
                                F = 13.4
                                G = 0
                                H = 0

                            Case 3

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 3.25
                                F = 6.7
                                G = 0
                                H = 0

                            Case 4

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 0
                                G = 7.3
                                H = 14.76

                            Case 5

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 0
                                G = 3.65
                                H = 7.38

                            Case 6

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 0
                                G = 0
                                H = 0

                        End Select

                        Select Case qh_m2

                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                        End Select

                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            ' Example: index 0 with qh_m2 35 gives 0 + 11.4 * 0.5 = 5.7, which the
                            ' limit of 40 keeps.
                            Case 0, 1

                                If qh_m2 > 40 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                            Case 2, 3

                                If qh_m2 > 60 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                        End Select

                    ElseIf Lueftung.q_l_HR And Lueftung.q_l_WRG And Not Lueftung.q_l_WP And Lueftung.q_l_Waermebereitstellungsgrad = 0 Then

                        ' Example: index 2 with qh_m2 45 gives 40.7 + 10 * 0.5 = 45.7. Index 2 has
                        ' no extra limit here.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 0
                                B = 20.2
                                C = 30.2
                                D = 38.8
                                E = 46
                                F = 51.7
                                G = 56.5
                                H = 0

                            Case 1

                                A = 0
                                B = 10.1
                                C = 15.1
                                D = 39.75
                                E = 48.35
                                F = 55.95
                                G = 62.35
                                H = 0

                            Case 2

                                A = 0
                                B = 0
                                C = 0
                                D = 40.7
                                E = 50.7
                                F = 60.2
                                G = 68.2
                                H = 75.1

                            Case 3

                                A = 0
                                B = 0
                                C = 0
                                D = 20.35
                                E = 51.05
                                F = 61
                                G = 70.2
                                H = 78.35

                            Case 4

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 51.4
                                F = 61.8
                                G = 72.2
                                H = 81.6

                            Case 5

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 25.7
                                F = 61.8
                                G = 72.6
                                H = 82.45

                            Case 6

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 0
                                F = 61.8
                                G = 73
                                H = 83.3

                        End Select

                        Select Case qh_m2

                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                        End Select

                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            ' Only indices 0 and 1 are cut above 70; the other indices only have
                            ' the 80 limit.
                            Case 0, 1

                                If qh_m2 > 70 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                        End Select


                    ElseIf Lueftung.q_l_HR And Lueftung.q_l_WRG And Not Lueftung.q_l_WP And Lueftung.q_l_Waermebereitstellungsgrad = 1 Then


                        ' Example: index 4 with qh_m2 35 gives 0 + 40.7 * 0.5 = 20.35.
                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            Case 0

                                A = 0
                                B = 20.3
                                C = 29.5
                                D = 36.6
                                E = 42.1
                                F = 46.5
                                G = 0
                                H = 0

                            Case 1

                                A = 0
                                B = 10.15
                                C = 29.95
                                D = 38.45
                                E = 45.7
                                F = 51.8
                                G = 0
                                H = 0

                            Case 2

                                A = 0
                                B = 0
                                C = 30.4
                                D = 40.3
                                E = 49.3
                                F = 57.1
                                G = 63.6
                                H = 68.9

                            Case 3

                                A = 0
                                B = 0
                                C = 15.2
                                D = 40.5
                                E = 50.15
                                F = 59.1
                                G = 66.9
                                H = 73.25

                            Case 4

                                A = 0
                                B = 0
                                C = 0
                                D = 40.7
                                E = 51
                                F = 61.1
                                G = 70.2
                                H = 77.6

                            Case 5

                                A = 0
                                B = 0
                                C = 0
                                D = 20.35
                                E = 51.15
                                F = 61.55
                                G = 71.25
                                H = 79.8

                            Case 6

                                A = 0
                                B = 0
                                C = 0
                                D = 0
                                E = 51.3
                                F = 62
                                G = 72.3
                                H = 82

                        End Select

                        Select Case qh_m2

                            Case Is < 15

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                            Case 15 To 20

                                Anteil = (qh_m2 - 15) / 5
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = A + (B - A) * Anteil

                            Case 20 To 30

                                Anteil = (qh_m2 - 20) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = B + (C - B) * Anteil

                            Case 30 To 40

                                Anteil = (qh_m2 - 30) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = C + (D - C) * Anteil

                            Case 40 To 50

                                Anteil = (qh_m2 - 40) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = D + (E - D) * Anteil

                            Case 50 To 60

                                Anteil = (qh_m2 - 50) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = E + (F - E) * Anteil

                            Case 60 To 70

                                Anteil = (qh_m2 - 60) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = F + (G - F) * Anteil

                            Case 70 To 80

                                Anteil = (qh_m2 - 70) / 10
                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = G + (H - G) * Anteil

                            Case Is > 80

                                Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                        End Select

                        Select Case Lueftung.q_l_Anlagenluftwechsel

                            ' Indices 0 and 1 are cut above 60 in this grade, against 70 for grade
                            ' 0.
                            Case 0, 1

                                If qh_m2 > 60 Then

                                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                                    Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                                End If

                        End Select

                    Else

                        ' Reached by every combination the branches above do not list.
                        Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = 0
                        Ergebnisse.Q_V(Anlagennummer).Fehler_q_L_g_HR = True

                    End If

                ' Manufacturer values replace yield, factor and HE; the primary energy factor
                ' follows the manufacturer carrier.
                Case 3                                  'Hersteller

                    ' Manufacturer yield, factor and HE replace the table path entirely.
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HR = Lueftung.q_L_g_Hersteller_HR
                    Ergebnisse.Q_V(Anlagennummer).e_L_g_HR = Lueftung.e_L_g_Hersteller_HR
                    Ergebnisse.Q_V(Anlagennummer).q_L_g_HE_HR = Lueftung.q_L_g_Hersteller_HE_HR

                    Ergebnisse.Q_V(Anlagennummer).q_L_g_fP_HR = Konstante.Primaerenergiefaktor(Lueftung.q_L_g_Hersteller_Energietraeger_HR).PE_Faktor_Erneuerbarer_Anteil

            End Select

            Return Ergebnisse
        Catch ex As Exception
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try
    End Function

End Class
