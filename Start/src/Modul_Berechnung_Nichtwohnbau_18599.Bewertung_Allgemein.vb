' Fills the shared result record VB_Allgemein.Bewertung with the evaluation of a non-residential
' building. Each variant first clears every result field, then, if the net floor area is positive,
' divides the annual totals of the actual building and of its reference building by that area.
' When Anlass_der_Berechnung is not 0, the reference limits are scaled by 1.4. The multi-zone and
' single-zone variants follow the same steps but read different source records. Both subtract the
' PV credits in Bewertung.Strom_PV_Q_f_vorh and Strom_PV_Q_p_vorh, which they do not reset, so
' those credits must already hold the current values. The text step runs last because it compares
' the values just computed.
Imports Start.Modul_Bauteile
Imports Start.Modul_Bauteile_Suchen
Imports Start.Modul_mdiMain
Imports Start.Modul_Shared_Functions
Imports Start.Modul_Variablen
Imports Start.Modul_Windows_Stuff
Imports System.Security.Cryptography
Imports Infragistics.Win

Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Berechnung Nichtwohnbau - 18599"
    'Gesamte Berechnung des Jahres-Primärenergiebedarf Nichtwohngebäude - 18599
#Region "Bewertung"
    ''' <summary>
    ''' Multi-zone evaluation: reads Nichtwohnbau and Nichtwohnbau_Referenzgebaeude and writes only
    ''' into Bewertung, apart from the PV credit fields, which it reads.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_MZM_Allgemein()
        ' Clearing comes first so that a zero floor area leaves every result at 0 and every text
        ' empty, rather than keeping values from an earlier run.
        VB_Allgemein.Bewertung.HT_vorh = 0.0
        VB_Allgemein.Bewertung.HT_zul = 0.0
        VB_Allgemein.Bewertung.HT_Bewertung_Text = ""

        VB_Allgemein.Bewertung.Q_f_vorh_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_zul_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Waerme_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = 0

        VB_Allgemein.Bewertung.CO2_vorh_Jahr = 0
        VB_Allgemein.Bewertung.CO2_zul_Jahr = 0

        VB_Allgemein.Bewertung.Q_p_vorh_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_zul_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_Bewertung_Text = ""
        VB_Allgemein.Bewertung.Q_p_Prozent = 0


        VB_Allgemein.Bewertung.CO2_Neubau_Jahr = 0
        VB_Allgemein.Bewertung.CO2_Altbau_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Neubau_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Altbau_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_Neubau_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_Altbau_Jahr = 0


        ' Every value below is divided by this area, so with zero or negative area nothing is
        ' computed and the text step is skipped.
        If VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche > 0 Then 'Überprüfen, ob Linien vorhanden sind
            VB_Allgemein.Bewertung.HT_vorh = VB_Allgemein.Nichtwohnbau.HT_vorh

            'Berechnung des maximalen Wärmedurchgangskoeffizienten / Mittlerer Wärmedurchgangskoeffizient
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                ' For Anlass 0 the limit is the reference building's HT as it is; for any other
                ' value it is 1.4 times that, e.g. a reference HT of 0.50 gives a limit of 0.70.
                VB_Allgemein.Bewertung.HT_zul = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.HT_vorh
            Else
                VB_Allgemein.Bewertung.HT_zul = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.HT_vorh * 1.4
            End If

            'Primärenergie (Jahresprimärenergiebedarf) - (vorhanden + Anforderung)
            VB_Allgemein.Bewertung.Q_f_vorh_Jahr = (VB_Allgemein.Nichtwohnbau.Q_f_HW.Jahr - VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh.Jahr) / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
            ' Splits the PV electricity credit between auxiliary energy and heat. Example with an
            ' area of 100, auxiliary energy 1000, PV 300 and heat 5000: Q_f_Hilfe_Jahr = 7 and
            ' Q_f_Waerme_Jahr = 50, while Q_f_vorh_Jahr above already holds the whole credit.
            If VB_Allgemein.Nichtwohnbau.Q_f_HW_Hilfe.Jahr >= VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh.Jahr Then
                VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = (VB_Allgemein.Nichtwohnbau.Q_f_HW_Hilfe.Jahr - VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh.Jahr) / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
                VB_Allgemein.Bewertung.Q_f_Waerme_Jahr = VB_Allgemein.Nichtwohnbau.Q_f_HW_Waerme.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
            Else
                ' The PV credit exceeds auxiliary energy here, so this intermediate value is
                ' negative, e.g. (1000 − 1500) / 100 = −5. The next line must read it before it is
                ' set to 0.
                VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = (VB_Allgemein.Nichtwohnbau.Q_f_HW_Hilfe.Jahr - VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh.Jahr) / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
                ' Subtracting (x * -1) adds the negative remainder, so the surplus PV credit
                ' lowers the heat share: 5000 / 100 − 5 = 45.
                VB_Allgemein.Bewertung.Q_f_Waerme_Jahr = VB_Allgemein.Nichtwohnbau.Q_f_HW_Waerme.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche - (VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr * -1)
                ' Reset only after the surplus has been moved into the heat share, so auxiliary
                ' energy never ends up below 0.
                VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = 0
            End If

            ' The primary-energy credit is a separate field from the final-energy credit used
            ' above, so the two are deducted independently.
            VB_Allgemein.Bewertung.Q_p_vorh_Jahr = (VB_Allgemein.Nichtwohnbau.Q_p.Jahr - VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr) / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche

            'PE-Bedarf (Anforderung) bestimmen
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                ' The requirement is the reference building's demand per unit of the actual
                ' building's area. Any Anlass other than 0 relaxes it by a factor of 1.4.
                VB_Allgemein.Bewertung.Q_f_zul_Jahr = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
                VB_Allgemein.Bewertung.Q_p_zul_Jahr = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
            Else
                VB_Allgemein.Bewertung.Q_f_zul_Jahr = 1.4 * (VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche)
                VB_Allgemein.Bewertung.Q_p_zul_Jahr = 1.4 * (VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche)

            End If
            ' Actual primary energy as a percentage of the limit, e.g. 120 against 150 gives 80;
            ' values above 100 mean the limit is exceeded.
            VB_Allgemein.Bewertung.Q_p_Prozent = (VB_Allgemein.Bewertung.Q_p_vorh_Jahr / VB_Allgemein.Bewertung.Q_p_zul_Jahr) * 100

            'Kohlenstoffdioxid-Emissionen

            'CO2-Emisionen (Anforderung) bestimmen

            VB_Allgemein.Bewertung.CO2_vorh_Jahr = VB_Allgemein.Nichtwohnbau.CO2 / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
            ' Unlike HT and the energy limits, the CO2 limit is never scaled by 1.4, whatever the
            ' Anlass is.
            VB_Allgemein.Bewertung.CO2_zul_Jahr = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.CO2 / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche

            'Neubau / Altbau Werte werden nicht mehr angezeigt (provisorisch bis zur Entscheidung)
            VB_Allgemein.Bewertung.CO2_Neubau_Jahr = VB_Allgemein.Bewertung.CO2_zul_Jahr
            ' These values are computed for both cases regardless of Anlass. CO2_Neubau_Jahr
            ' always equals CO2_zul_Jahr, and the energy Neubau values match the limits when
            ' Anlass is 0, while the Altbau values match them otherwise.
            VB_Allgemein.Bewertung.CO2_Altbau_Jahr = VB_Allgemein.Bewertung.CO2_zul_Jahr * 1.4

            VB_Allgemein.Bewertung.Q_f_Neubau_Jahr = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
            VB_Allgemein.Bewertung.Q_f_Altbau_Jahr = 1.4 * (VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche)

            VB_Allgemein.Bewertung.Q_p_Neubau_Jahr = VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
            VB_Allgemein.Bewertung.Q_p_Altbau_Jahr = 1.4 * (VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche)

            'Bewertungstex anweisen
            Berechnen_NWB_18599_Bewertung_Allgemein_Bewertung_Text()
        End If

    End Sub

    ''' <summary>
    ''' Single-zone evaluation with the same steps and results as the multi-zone variant. It reads
    ''' its areas and totals from Nichtwohnbau_Einzonengebaeude and its reference, but still takes
    ''' Anlass_der_Berechnung from Nichtwohnbau.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_EZM_Allgemein()
        VB_Allgemein.Bewertung.HT_vorh = 0.0
        VB_Allgemein.Bewertung.HT_zul = 0.0
        VB_Allgemein.Bewertung.HT_Bewertung_Text = ""

        VB_Allgemein.Bewertung.Q_f_vorh_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_zul_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Waerme_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = 0

        VB_Allgemein.Bewertung.CO2_vorh_Jahr = 0
        VB_Allgemein.Bewertung.CO2_zul_Jahr = 0

        VB_Allgemein.Bewertung.Q_p_vorh_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_zul_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_Bewertung_Text = ""
        VB_Allgemein.Bewertung.Q_p_Prozent = 0

        VB_Allgemein.Bewertung.CO2_Neubau_Jahr = 0
        VB_Allgemein.Bewertung.CO2_Altbau_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Neubau_Jahr = 0
        VB_Allgemein.Bewertung.Q_f_Altbau_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_Neubau_Jahr = 0
        VB_Allgemein.Bewertung.Q_p_Altbau_Jahr = 0

        ' Guards every division below by the single-zone area, not the multi-zone one. With zero
        ' area all results stay at the cleared values.
        If VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche > 0 Then 'Überprüfen, ob Linien vorhanden sind
            VB_Allgemein.Bewertung.HT_vorh = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.HT_vorh

            'Berechnung des maximalen Wärmedurchgangskoeffizienten / Mittlerer Wärmedurchgangskoeffizient
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                VB_Allgemein.Bewertung.HT_zul = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.HT_vorh
            Else
                VB_Allgemein.Bewertung.HT_zul = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.HT_vorh * 1.4
            End If

            'Primärenergie (Jahresprimärenergiebedarf) - (vorhanden + Anforderung)
            VB_Allgemein.Bewertung.Q_f_vorh_Jahr = (VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_f_HW.Jahr - VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh.Jahr) / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche

            ' Same PV split as in the multi-zone variant: an excess credit is moved from auxiliary
            ' energy into the heat share, and auxiliary energy is then set to 0.
            If VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_f_HW_Hilfe.Jahr >= VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh.Jahr Then
                VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = (VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_f_HW_Hilfe.Jahr - VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh.Jahr) / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
                VB_Allgemein.Bewertung.Q_f_Waerme_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_f_HW_Waerme.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
            Else
                VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = (VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_f_HW_Hilfe.Jahr - VB_Allgemein.Bewertung.Strom_PV_Q_f_vorh.Jahr) / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
                VB_Allgemein.Bewertung.Q_f_Waerme_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_f_HW_Waerme.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche - (VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr * -1)
                VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr = 0
            End If

            VB_Allgemein.Bewertung.Q_p_vorh_Jahr = (VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_p.Jahr - VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr) / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche

            'PE-Bedarf (Anforderung) bestimmen
            If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                ' As in the multi-zone variant, Q_f_zul_Jahr is taken from the reference building.
                VB_Allgemein.Bewertung.Q_f_zul_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
                ' Limits again come from the reference building divided by the actual building's
                ' area, with 1.4 applied only when Anlass is not 0.
                VB_Allgemein.Bewertung.Q_p_zul_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
            Else
                VB_Allgemein.Bewertung.Q_f_zul_Jahr = 1.4 * (VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche)
                VB_Allgemein.Bewertung.Q_p_zul_Jahr = 1.4 * (VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche)
            End If
            ' Same percentage as in the multi-zone variant, so both views report a comparable
            ' result.
            VB_Allgemein.Bewertung.Q_p_Prozent = (VB_Allgemein.Bewertung.Q_p_vorh_Jahr / VB_Allgemein.Bewertung.Q_p_zul_Jahr) * 100

            'Kohlenstoffdioxid-Emissionen

            'CO2-Emisionen (Anforderung) bestimmen

            VB_Allgemein.Bewertung.CO2_vorh_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.CO2 / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
            VB_Allgemein.Bewertung.CO2_zul_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.CO2 / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche

            'Neubau / Altbau Werte werden nicht mehr angezeigt (provisorisch bis zur Entscheidung)
            'wird nicht gebraucht
            VB_Allgemein.Bewertung.CO2_Neubau_Jahr = VB_Allgemein.Bewertung.CO2_zul_Jahr
            ' Computed whether or not it is displayed; the Altbau value is 1.4 times the unscaled
            ' CO2 limit.
            VB_Allgemein.Bewertung.CO2_Altbau_Jahr = VB_Allgemein.Bewertung.CO2_zul_Jahr * 1.4


            'gleiches bei den Q_f Anfoderungen
            'wird nicht gebraucht
            VB_Allgemein.Bewertung.Q_f_Neubau_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
            ' Mirrors the primary-energy Neubau/Altbau pair below, using final energy of the
            ' single-zone reference.
            VB_Allgemein.Bewertung.Q_f_Altbau_Jahr = 1.4 * (VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche)

            'gleiches bei den Q_p Anforderungen
            'wird benötigt Rahmendaten NÖ
            VB_Allgemein.Bewertung.Q_p_Neubau_Jahr = VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
            ' The Altbau value always carries the 1.4 factor, so it matches Q_p_zul_Jahr only when
            ' Anlass is not 0.
            VB_Allgemein.Bewertung.Q_p_Altbau_Jahr = 1.4 * (VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche)

            'Bewertungstex anweisen
            Berechnen_NWB_18599_Bewertung_Allgemein_Bewertung_Text()
        End If
    End Sub

    ''' <summary>
    ''' Has no body, so calling it leaves every Bewertung value unchanged.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_Anbau_Allgemein()
        'Berechnung für den Bestand / Anbau in der Iteration, folgt bei Bedarf - derzeit ohne Funktion
    End Sub

    ''' <summary>
    ''' Only HT and primary energy receive a verdict text; final energy and CO2 are computed but get
    ''' no text here.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_Allgemein_Bewertung_Text()
        ' The comparison is inclusive, so a value equal to the limit counts as fulfilled, e.g.
        ' 0.70 against 0.70. The text is looked up through MySprache from the setting key.
        If VB_Allgemein.Bewertung.HT_vorh <= VB_Allgemein.Bewertung.HT_zul Then VB_Allgemein.Bewertung.HT_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt) Else VB_Allgemein.Bewertung.HT_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
        ' Uses the same inclusive comparison and the same two setting keys as the HT verdict, so
        ' both texts come out in the current language.
        If VB_Allgemein.Bewertung.Q_p_vorh_Jahr <= VB_Allgemein.Bewertung.Q_p_zul_Jahr Then VB_Allgemein.Bewertung.Q_p_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_erfuellt) Else VB_Allgemein.Bewertung.Q_p_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt)
    End Sub

#End Region

#End Region
End Module
