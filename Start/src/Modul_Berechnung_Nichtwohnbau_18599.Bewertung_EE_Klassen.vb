' Computes the annual quantities and percentage shares for the energy-efficiency class rating of a
' non-residential building and stores them in the VB_Allgemein.Bewertung.KfW fields.
' Berechnen_NWB_18599_Bewertung_EE_Klassen first zeroes every output. Then, only for the listed
' Energiegesetzgebung and Foerderbedingungen codes, it reads its input series from either the
' multi-zone Nichtwohnbau data or the Nichtwohnbau_Einzonengebaeude data, depending on
' Randbedingung_Berechnungsart. Each series is reduced to a yearly figure with Jahressumme, and
' the renewable contributions become percentages of the annual Q_outg total, while the PV
' electricity is related to the annual Q_p value. The zone results and Strom_Q_p_vorh_EE_Klasse
' must already be filled before this runs.
Partial Module Modul_Berechnung_Nichtwohnbau_18599


#Region "Bewertung der Energieeffizienzklassen"

    ''' <summary>
    ''' Takes no parameters and returns nothing; all inputs and outputs are shared fields, so
    ''' calling it again overwrites the previous results rather than adding to them.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_EE_Klassen()

        ' Zeroing first means that any combination of settings not handled below leaves zeros
        ' instead of figures from an earlier run. This covers another Energiegesetzgebung code, a
        ' Foerderbedingungen value outside 1 to 6, or a Berechnungsart other than 0 or 1.
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = 0.0

        ' The percentages are reset separately because they are only written when their divisor is
        ' positive; with a zero annual total they must read 0 rather than keep an old share.
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = 0.0
        VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = 0.0

        ' Only the codes 8, 10, 12 and 14 produce results; for every other code the method ends
        ' with all fields at zero.
        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            Case 8, 10, 12, 14

                ' The branch for Foerderbedingungen 1 and 2 and the branch for 3 to 6 run
                ' identical steps, so a change meant for all of these values has to be made in
                ' both branches.
                Select Case VB_Allgemein.Nichtwohnbau.Foerderbedingungen

                    Case 1, 2

                        ' Berechnungsart 0 takes the data from VB_Allgemein.Nichtwohnbau; the
                        ' exact comparison with 0.0 means that a fractional or other value matches
                        ' neither this block nor the 1.0 block.
                        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0.0 Then

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_outg)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Solarthermie)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Geothermie)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Umweltwaerme)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Abwaermeabwasser)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_FesteBiomasse)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_GasfoermigeBiomasse)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Fernwaerme)

                            ' Q_p already holds a yearly value, so it is copied directly instead
                            ' of being passed through Jahressumme; it later serves as the base of
                            ' the PV share.
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = VB_Allgemein.Nichtwohnbau.Q_p.Jahr
                            ' The PV electricity series comes from VB_Allgemein.Bewertung in both
                            ' Berechnungsart blocks, unlike the other inputs, which switch between
                            ' the multi-zone and single-zone data.
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Jahressumme(VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse)

                        End If

                        ' Berechnungsart 1 reads the same quantities from the single-zone model,
                        ' Nichtwohnbau_Einzonengebaeude; because the two conditions exclude each
                        ' other, at most one of the two blocks runs.
                        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1.0 Then

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_outg)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Solarthermie)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Geothermie)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Umweltwaerme)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Abwaermeabwasser)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_FesteBiomasse)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_GasfoermigeBiomasse)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Fernwaerme)

                            ' As in the multi-zone block, the yearly Q_p is taken as it is,
                            ' without Jahressumme.
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_p.Jahr
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Jahressumme(VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse)

                        End If

                        ' Each renewable share is its annual amount divided by the annual Q_outg
                        ' total, times 100; for example, 12000 from solar thermal against a Q_outg
                        ' total of 80000 gives 12000 / 80000 * 100 = 15. The guard avoids division
                        ' by zero and leaves the shares at 0 when the total is zero or negative.
                        If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr > 0.0 Then
                            ' The shares are neither capped nor forced to add up to 100; a source
                            ' whose annual amount exceeds Q_outg yields more than 100.
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                        End If

                        ' The PV electricity share uses the annual Q_p as its base, not Q_outg;
                        ' for example, 3000 against a Q_p of 60000 gives 3000 / 60000 * 100 = 5.
                        ' When Q_p is not positive the share stays at 0.
                        If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr > 0.0 Then
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr * 100
                        End If

                    ' These Foerderbedingungen values repeat the steps of the case for 1 and 2
                    ' line for line, with the same sources, guards and formulas.
                    Case 3, 4, 5, 6

                        ' Multi-zone source, chosen by the same exact test on Berechnungsart 0 as
                        ' in the first branch.
                        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0.0 Then

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_outg)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Solarthermie)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Geothermie)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Umweltwaerme)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Abwaermeabwasser)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_FesteBiomasse)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_GasfoermigeBiomasse)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau.EE_Klasse_Q_Fernwaerme)

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = VB_Allgemein.Nichtwohnbau.Q_p.Jahr
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Jahressumme(VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse)

                        End If

                        ' Single-zone source for Berechnungsart 1, again mutually exclusive with
                        ' the block above.
                        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1.0 Then

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_outg)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Solarthermie)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Geothermie)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Umweltwaerme)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Abwaermeabwasser)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_FesteBiomasse)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_GasfoermigeBiomasse)
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr = Jahressumme(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.EE_Klasse_Q_Fernwaerme)

                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_p.Jahr
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr = Jahressumme(VB_Allgemein.Bewertung.Strom_Q_p_vorh_EE_Klasse)

                        End If

                        ' Same guard as for codes 1 and 2; Q_outg_Jahr can only be positive here
                        ' if one of the two Berechnungsart blocks filled it.
                        If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr > 0.0 Then
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr * 100
                        End If

                        ' The PV share is only computed for a positive annual Q_p, so it remains
                        ' at the reset value 0 otherwise.
                        If VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr > 0.0 Then
                            VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent = VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr / VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr * 100
                        End If

                End Select

        End Select

    End Sub

#End Region

End Module
