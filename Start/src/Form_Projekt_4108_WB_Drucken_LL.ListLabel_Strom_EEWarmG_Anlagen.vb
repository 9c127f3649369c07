Imports Start.Modul_Variablen.VB_Allgemein
Imports Start.Modul_Variablen.VB_Konstante

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "List & Label Strom"

    ''' <summary>
    ''' Registers every photovoltaic figure under a fixed variable name. Report templates refer to
    ''' these exact strings, so renaming one breaks any layout that uses it. The dotted parts group
    ''' the variables in the List &amp; Label designer.
    ''' </summary>
    Private Sub ListLabel_Strom_PV_anmelden()
        ' One Try covers all registrations. An exception in any Add stops the rest of this method,
        ' so later variables stay unregistered.
        Try
            With ListLabel_SE
                'Strom'
                'PV Anlagenertrag'
                .Variables.Add("Strom_P5.Angefallener_Strom.Januar", VB_Allgemein.Bewertung.Strom_PV_max.Januar)
                ' The month keys spell March as Maerz, with no umlaut, in all three monthly
                ' groups. Templates must use exactly that spelling; the month part of each name
                ' matches the same-named field on the source object. Angefallener_Strom reads
                ' Bewertung.Strom_PV_max, not the plant object that the Erzeugter_Strom group
                ' below uses, so the two rows of the printed table come from different stores.
                .Variables.Add("Strom_P5.Angefallener_Strom.Februar", VB_Allgemein.Bewertung.Strom_PV_max.Februar)
                .Variables.Add("Strom_P5.Angefallener_Strom.Maerz", VB_Allgemein.Bewertung.Strom_PV_max.Maerz)
                .Variables.Add("Strom_P5.Angefallener_Strom.April", VB_Allgemein.Bewertung.Strom_PV_max.April)
                .Variables.Add("Strom_P5.Angefallener_Strom.Mai", VB_Allgemein.Bewertung.Strom_PV_max.Mai)
                .Variables.Add("Strom_P5.Angefallener_Strom.Juni", VB_Allgemein.Bewertung.Strom_PV_max.Juni)
                .Variables.Add("Strom_P5.Angefallener_Strom.Juli", VB_Allgemein.Bewertung.Strom_PV_max.Juli)
                .Variables.Add("Strom_P5.Angefallener_Strom.August", VB_Allgemein.Bewertung.Strom_PV_max.August)
                .Variables.Add("Strom_P5.Angefallener_Strom.September", VB_Allgemein.Bewertung.Strom_PV_max.September)
                .Variables.Add("Strom_P5.Angefallener_Strom.Oktober", VB_Allgemein.Bewertung.Strom_PV_max.Oktober)
                .Variables.Add("Strom_P5.Angefallener_Strom.November", VB_Allgemein.Bewertung.Strom_PV_max.November)
                .Variables.Add("Strom_P5.Angefallener_Strom.Dezember", VB_Allgemein.Bewertung.Strom_PV_max.Dezember)
                ' The year figure is passed through as stored, like the generated total below. It
                ' matches the sum of the twelve months above only if Strom_PV_max.Jahr already
                ' holds that sum.
                .Variables.Add("Strom_P5.Angefallener_Strom.Jahr", VB_Allgemein.Bewertung.Strom_PV_max.Jahr)

                ' Generated electricity is read straight from the plant, month by month, with the
                ' year total passed through as stored rather than summed here.
                .Variables.Add("Strom_P5.Erzeugter_Strom.Januar", VB_Allgemein.Photovoltaikanlage.Strom_PV.Januar)
                ' This group has the same thirteen keys as the group above, only under
                ' Erzeugter_Strom. A template can lay both rows out side by side and index them by
                ' the same month names.
                .Variables.Add("Strom_P5.Erzeugter_Strom.Februar", VB_Allgemein.Photovoltaikanlage.Strom_PV.Februar)
                .Variables.Add("Strom_P5.Erzeugter_Strom.Maerz", VB_Allgemein.Photovoltaikanlage.Strom_PV.Maerz)
                .Variables.Add("Strom_P5.Erzeugter_Strom.April", VB_Allgemein.Photovoltaikanlage.Strom_PV.April)
                .Variables.Add("Strom_P5.Erzeugter_Strom.Mai", VB_Allgemein.Photovoltaikanlage.Strom_PV.Mai)
                .Variables.Add("Strom_P5.Erzeugter_Strom.Juni", VB_Allgemein.Photovoltaikanlage.Strom_PV.Juni)
                .Variables.Add("Strom_P5.Erzeugter_Strom.Juli", VB_Allgemein.Photovoltaikanlage.Strom_PV.Juli)
                .Variables.Add("Strom_P5.Erzeugter_Strom.August", VB_Allgemein.Photovoltaikanlage.Strom_PV.August)
                .Variables.Add("Strom_P5.Erzeugter_Strom.September", VB_Allgemein.Photovoltaikanlage.Strom_PV.September)
                .Variables.Add("Strom_P5.Erzeugter_Strom.Oktober", VB_Allgemein.Photovoltaikanlage.Strom_PV.Oktober)
                .Variables.Add("Strom_P5.Erzeugter_Strom.November", VB_Allgemein.Photovoltaikanlage.Strom_PV.November)
                .Variables.Add("Strom_P5.Erzeugter_Strom.Dezember", VB_Allgemein.Photovoltaikanlage.Strom_PV.Dezember)
                .Variables.Add("Strom_P5.Erzeugter_Strom.Jahr", VB_Allgemein.Photovoltaikanlage.Strom_PV.Jahr)

                ' Each month's creditable electricity is the primary-energy value divided by the
                ' renewable-share factor at index 10 of Primaerenergiefaktor. The same entry is
                ' used for every month and for the year. For example, a monthly Strom_PV_Q_p_vorh
                ' of 300 with a factor of 1.5 prints as 200. If the factor is zero, the result
                ' depends on the numeric type: a Double gives Infinity or NaN, while a Decimal
                ' throws and skips every registration after this one.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Januar", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Januar / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                ' Primaerenergiefaktor(10) is indexed again on every line of this group. If the
                ' array holds fewer than eleven entries, the first line here throws. None of the
                ' Anrechenbarer_Strom, Anrechenbarer_Strom_PE, Photovoltaik or storage variables
                ' are then registered.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Februar", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Februar / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Maerz", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Maerz / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.April", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.April / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Mai", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Mai / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Juni", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Juni / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Juli", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Juli / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.August", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.August / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.September", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.September / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Oktober", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Oktober / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.November", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.November / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Dezember", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Dezember / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
                ' The year is divided on its own rather than summed from the divided months. For
                ' example, a stored Jahr of 2400 with a factor of 1.5 gives 1600. That equals the
                ' sum of the twelve monthly results only when the stored Jahr equals the sum of
                ' the stored months.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Jahr", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr / VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)

                ' This is the unscaled yearly primary-energy value, printed next to the per-area
                ' value below, so both must come from the same Strom_PV_Q_p_vorh.Jahr.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom_PE.Jahr", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr)
                ' The per-area figure divides the yearly primary-energy value by Wohnbau.ANutz.
                ' For example, 2400 over 160 gives 15. A zero ANutz has the same type-dependent
                ' outcome as a zero factor above.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom_PE.Jahr_m2", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr / VB_Allgemein.Wohnbau.ANutz)

                ' Plant details are registered whether or not Aktiv is set. A template has to
                ' check Photovoltaik.Aktiv itself before showing them.
                .Variables.Add("Photovoltaik.Aktiv", VB_Allgemein.Photovoltaikanlage.Aktiv)
                ' From here on, values are copied one-to-one from Photovoltaikanlage without any
                ' calculation. Each printed value is whatever the plant object holds when this
                ' method runs, so the figures must be up to date before printing starts.
                .Variables.Add("Photovoltaik.Bezeichnung", VB_Allgemein.Photovoltaikanlage.Bezeichnung)
                .Variables.Add("Photovoltaik.Flaeche", VB_Allgemein.Photovoltaikanlage.Flaeche_Modul)
                ' The template name Peakberechnung_Manuell is fed from the field
                ' Berechnung_Peakleistung. A search by either name alone will not find the other
                ' side of this mapping.
                .Variables.Add("Photovoltaik.Peakberechnung_Manuell", VB_Allgemein.Photovoltaikanlage.Berechnung_Peakleistung)
                .Variables.Add("Photovoltaik.Peakleistung_Modul", VB_Allgemein.Photovoltaikanlage.Peakleistung_Modul)
                .Variables.Add("Photovoltaik.Technologie", VB_Allgemein.Photovoltaikanlage.Technologie_Lang)
                .Variables.Add("Photovoltaik.Zelltyp", VB_Allgemein.Photovoltaikanlage.Zelltyp_Lang)
                .Variables.Add("Photovoltaik.Art_Verrechnung_Lang", VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang)
                ' These three plant-wide values have no suffix. They are registered next to the
                ' per-field versions P_peak_n, P_peak_m_n and A_PV_n below, and a template tells
                ' them apart only by the suffix.
                .Variables.Add("Photovoltaik.P_peak", VB_Allgemein.Photovoltaikanlage.P_peak)
                .Variables.Add("Photovoltaik.P_peak_m", VB_Allgemein.Photovoltaikanlage.P_peak_m)
                .Variables.Add("Photovoltaik.A_PV", VB_Allgemein.Photovoltaikanlage.A_PV)

                ' Module fields 1 to 3 are always registered, even when fewer module fields are in
                ' use, so templates can reference all three suffixes without a missing-variable
                ' error.
                .Variables.Add("Photovoltaik.Anzahl_1", VB_Allgemein.Photovoltaikanlage.Anzahl_Module_1)
                ' Each module field contributes seven variables. The source fields Anzahl_Module_n
                ' and Himmelrichtung_Lang_n are renamed to Anzahl_n and Himmelrichtung_n in the
                ' template, while the other names keep their source spelling apart from the
                ' prefix.
                .Variables.Add("Photovoltaik.Neigung_1", VB_Allgemein.Photovoltaikanlage.Neigung_1)
                .Variables.Add("Photovoltaik.Himmelrichtung_1", VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_1)
                .Variables.Add("Photovoltaik.Gebaeudeintegration_1", VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_1)
                .Variables.Add("Photovoltaik.P_peak_1", VB_Allgemein.Photovoltaikanlage.P_peak_1)
                .Variables.Add("Photovoltaik.P_peak_m_1", VB_Allgemein.Photovoltaikanlage.P_peak_m_1)
                .Variables.Add("Photovoltaik.A_PV_1", VB_Allgemein.Photovoltaikanlage.A_PV_1)
                ' The second field repeats the seven-variable pattern with suffix _2. Supporting
                ' another field would mean copying all seven lines with a new suffix and adding
                ' the matching fields in the templates.
                .Variables.Add("Photovoltaik.Anzahl_2", VB_Allgemein.Photovoltaikanlage.Anzahl_Module_2)
                .Variables.Add("Photovoltaik.Neigung_2", VB_Allgemein.Photovoltaikanlage.Neigung_2)
                .Variables.Add("Photovoltaik.Himmelrichtung_2", VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_2)
                .Variables.Add("Photovoltaik.Gebaeudeintegration_2", VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_2)
                .Variables.Add("Photovoltaik.P_peak_2", VB_Allgemein.Photovoltaikanlage.P_peak_2)
                .Variables.Add("Photovoltaik.P_peak_m_2", VB_Allgemein.Photovoltaikanlage.P_peak_m_2)
                .Variables.Add("Photovoltaik.A_PV_2", VB_Allgemein.Photovoltaikanlage.A_PV_2)
                ' The third field is the last one registered. A template asking for a suffix _4
                ' variable would find none in ListLabel_SE.
                .Variables.Add("Photovoltaik.Anzahl_3", VB_Allgemein.Photovoltaikanlage.Anzahl_Module_3)
                .Variables.Add("Photovoltaik.Neigung_3", VB_Allgemein.Photovoltaikanlage.Neigung_3)
                .Variables.Add("Photovoltaik.Himmelrichtung_3", VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_3)
                .Variables.Add("Photovoltaik.Gebaeudeintegration_3", VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_3)
                .Variables.Add("Photovoltaik.P_peak_3", VB_Allgemein.Photovoltaikanlage.P_peak_3)
                .Variables.Add("Photovoltaik.P_peak_m_3", VB_Allgemein.Photovoltaikanlage.P_peak_m_3)
                .Variables.Add("Photovoltaik.A_PV_3", VB_Allgemein.Photovoltaikanlage.A_PV_3)
                'Speicher'
                .Variables.Add("Photovoltaik.Speicher_vorhanden", VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden)
                ' The template name Speicher_Lang is fed from Speichernutzung_Lang. Like the plant
                ' details, both storage values are registered even when Speicher_vorhanden is
                ' false, so a template has to check that flag before showing them.
                .Variables.Add("Photovoltaik.Speicher_Lang", VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang)
                .Variables.Add("Photovoltaik.Speicherleistung", VB_Allgemein.Photovoltaikanlage.Speicherleistung)
            End With
        Catch ex As Exception
            ' The error is shown and not rethrown, so the print dialog carries on with whatever
            ' was registered before the failure.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "Emissionsdaten"

    ''' <summary>
    ''' Registers the renewable-heat compliance results as Boolean variables. The same single Try
    ''' applies here, so one failing Add leaves every later result unregistered.
    ''' </summary>
    Private Sub ListLabel_EEWarmG_anmelden()
        ' This method adds to the same ListLabel_SE as the boundary-condition and photovoltaic
        ' registrations. The Ergebnisse prefix keeps these names in their own designer group,
        ' apart from Randbedingungen, Strom_P5 and Photovoltaik.
        Try
            With ListLabel_SE

                'Erneuerbare Energie 35 Abs. 1 2)'

                If VB_Allgemein.ErneuerbareEnergien.Para_35 = True Then
                    ' Each If/Else registers a literal True or False rather than the source value.
                    ' That way the template variable is always Boolean, and any value that does
                    ' not compare equal to True becomes False. The same pattern repeats for
                    ' Para_35 through Para_45.
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_35.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_35.Erfuellt", False)
                End If

                ' Para_35 to Para_45 give eleven variables, one for each number with no gaps. Each
                ' If stands alone, so the order of the blocks only decides which results are still
                ' missing when an earlier Add throws.
                If VB_Allgemein.ErneuerbareEnergien.Para_36 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_36.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_36.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_37 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_37.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_37.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_38 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_38.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_38.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_39 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_39.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_39.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_40 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_40.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_40.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_41 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_41.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_41.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_42 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_42.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_42.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_43 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_43.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_43.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_44 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_44.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_44.Erfuellt", False)
                End If

                If VB_Allgemein.ErneuerbareEnergien.Para_45 = True Then
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_45.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.ErneuerbareEnergien.Para_45.Erfuellt", False)
                End If

                ' The EEWaermeG measures follow as numbered groups. Each has an overall Erfuellt
                ' flag plus sub-results, for example Massnahme1 with Mindestanteil and Keymark.
                If VB_Allgemein.EEWaermeG.Anforderung_1 = True Then
                    ' Source fields are named Anforderung_n and Anforderung_n_m, while the
                    ' template names use MassnahmeN with a word for each sub-result. Erfuellt is
                    ' copied from Anforderung_n and not derived from the sub-results here, so
                    ' Erfuellt and a sub-result of the same measure can disagree in print.
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Erfuellt", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_1_1 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Mindestanteil", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Mindestanteil", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_1_2 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Keymark", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme1.Keymark", False)
                End If

                ' Measure 2 has three sub-results. Anforderung_2_1 to Anforderung_2_3 map in order
                ' to Gasfoermig, Fluessig and Fest.
                If VB_Allgemein.EEWaermeG.Anforderung_2 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Erfuellt", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_2_1 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Gasfoermig", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Gasfoermig", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_2_2 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Fluessig", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Fluessig", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_2_3 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Fest", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme2.Fest", False)
                End If

                ' Measure 3 also has three sub-results, mapped in order from Anforderung_3_1 to
                ' 3_3 onto Waermepumpe, Geothermie and Waermemengenzaehler.
                If VB_Allgemein.EEWaermeG.Anforderung_3 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Erfuellt", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_3_1 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Waermepumpe", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Waermepumpe", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_3_2 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Geothermie", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Geothermie", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_3_3 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Waermemengenzaehler", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme3.Waermemengenzaehler", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_4 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme4.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme4.Erfuellt", False)
                End If

                ' Measure 4 has a single sub-result, Anforderung_4_1, which the template reads as
                ' min70.
                If VB_Allgemein.EEWaermeG.Anforderung_4_1 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme4.min70", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme4.min70", False)
                End If

                ' Measure 5 registers only its Erfuellt flag and has no sub-result variable.
                If VB_Allgemein.EEWaermeG.Anforderung_5 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme5.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme5.Erfuellt", False)
                End If

                If VB_Allgemein.EEWaermeG.Anforderung_6 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme6.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme6.Erfuellt", False)
                End If

                ' Measure 6 has one sub-result, Anforderung_6_1, which the template reads as
                ' min15.
                If VB_Allgemein.EEWaermeG.Anforderung_6_1 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme6.min15", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme6.min15", False)
                End If

                ' Measure 7 registers only Erfuellt. That brings the EEWarmG group to seven
                ' measures and seventeen variables, added after the eleven paragraph flags above.
                If VB_Allgemein.EEWaermeG.Anforderung_7 = True Then
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme7.Erfuellt", True)
                Else
                    .Variables.Add("Ergebnisse.EEWarmG.Massnahme7.Erfuellt", False)
                End If

            End With
        Catch ex As Exception
            ' As above, the error is only shown, and printing proceeds with the results registered
            ' so far.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
#End Region

#Region "List & Label Anlagen"

    Private Sub ListLabel_Anlagenuebersicht_anmelden()
        Try
            With ListLabel_SE


            End With
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
