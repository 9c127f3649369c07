Imports DLL_18599.Modul_18599
Imports DLL_18599.Modul_18599_Allgemein_Funktionen
Imports DLL_18599.Modul_18599_Allgemein
Imports DLL_18599.Modul_18599_Ausgabe
Imports DLL_18599.Modul_18599_Gebaeude
Imports DLL_18599.Modul_18599_Bauteil
Imports DLL_18599.Modul_18599_Bauteil_Gebaeudefuge
Imports DLL_18599.Modul_18599_Raum
Imports DLL_18599.Modul_18599_Zone
Imports DLL_18599.Modul_18599_Typ_X_Tabelle
Imports DLL_18599.Modul_18599_Standart
Imports DLL_18599.Modul_18599_Temperatur_Aufteilung
Imports DLL_18599.Modul_18599_Waermeverluste_Uebergabe

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers the photovoltaic figures and settings as List &amp; Label variables for the
    ''' report. The string keys are what the report template refers to, so renaming a key breaks the
    ''' template field, while renaming the source property does not.
    ''' </summary>
    Private Sub ListLabel_Strom_PV_anmelden()
        ' Every registration sits inside one Try, so the method always returns normally to its
        ' caller. A failure part-way is only reported in a message box, and printing can go on
        ' with whatever was registered up to that point.
        Try
            ' All Variables calls below go to the form's ListLabel field. If that field is
            ' Nothing, the first Add throws, the Catch reports it, and no variable from this
            ' method is registered at all.
            With ListLabel
                'Strom (angefallener)
                .Variables.Add("Strom_P5.Angefallener_Strom.Januar", VB_Allgemein.Bewertung.Strom_PV_max.Januar)
                ' Monthly keys follow the pattern group, then a dot, then the German month name
                ' written without umlaut (Maerz). The key text must match the template field
                ' exactly, so the spelling must stay as it is.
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
                ' The Jahr value is read as its own property and not summed here from the twelve
                ' months. This method therefore does not make the months add up to the year; it
                ' passes on whatever Strom_PV_max holds.
                .Variables.Add("Strom_P5.Angefallener_Strom.Jahr", VB_Allgemein.Bewertung.Strom_PV_max.Jahr)

                'Strom (erzeugter bzw. genutzter)
                .Variables.Add("Strom_P5.Erzeugter_Strom.Januar", VB_Allgemein.Photovoltaikanlage.Strom_PV.Januar)
                ' This group reads from Photovoltaikanlage, while the first and third groups read
                ' from Bewertung. So generated electricity and creditable electricity can be
                ' filled at different stages.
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
                ' As with the first group, the yearly value is taken directly rather than computed
                ' from the months shown above it.
                .Variables.Add("Strom_P5.Erzeugter_Strom.Jahr", VB_Allgemein.Photovoltaikanlage.Strom_PV.Jahr)


                'Strom (anrechenbarer)
                Dim Faktor_f_HS_HI, Primaerenergiefaktor_erneuerbarer_Anteil As Single

                ' Both factors are Single, so each divisor below is computed in floating point. A
                ' zero factor gives Infinity or NaN in the report instead of raising an exception,
                ' so the Catch block never sees it.
                Faktor_f_HS_HI = VB_Konstante.Primaerenergiefaktor(AI_Energie.Strom_PV).Faktor_fHS_HI
                ' Both factors are looked up with the same AI_Energie.Strom_PV index, so they come
                ' from one entry of Primaerenergiefaktor. Changing the index on only one of the
                ' two lines would mix factors from different energy carriers.
                Primaerenergiefaktor_erneuerbarer_Anteil = VB_Konstante.Primaerenergiefaktor(AI_Energie.Strom_PV).PE_Faktor_Erneuerbarer_Anteil

                ' Creditable electricity converts the primary-energy credit Strom_PV_Q_p_vorh back
                ' into electricity. It divides by the renewable primary-energy factor over fHS/HI,
                ' for example 900 / (1.8 / 1.0) = 500. All twelve months and the year must use the
                ' same divisor, so the monthly values and the year stay consistent.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Januar", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Januar / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                ' The divisor is written out again on every line rather than held in a variable. A
                ' change to the conversion must therefore be made on all thirteen lines together.
                ' Dividing by a ratio is the same as multiplying by fHS/HI and dividing by the
                ' factor: 900 * 1.0 / 1.8 = 500.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Februar", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Februar / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Maerz", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Maerz / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.April", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.April / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Mai", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Mai / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Juni", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Juni / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Juli", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Juli / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.August", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.August / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.September", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.September / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Oktober", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Oktober / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.November", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.November / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Dezember", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Dezember / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))
                ' Division by one shared divisor is linear. If the yearly credit equals the sum of
                ' the monthly credits, the converted year also equals the sum of the converted
                ' months, up to Single rounding.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom.Jahr", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr / (Primaerenergiefaktor_erneuerbarer_Anteil / Faktor_f_HS_HI))

                ' This is the same yearly credit as above, but passed unconverted as primary
                ' energy, without the factor division.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom_PE.Jahr", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr)
                ' Yearly primary-energy credit per square metre of Gesamtnettoflaeche, for example
                ' 3000 / 150 = 20.
                .Variables.Add("Strom_P5.Anrechenbarer_Strom_PE.Jahr_m2", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche)

                'Photovoltaikanlage
                .Variables.Add("Photovoltaik.Aktiv", VB_Allgemein.Photovoltaikanlage.Aktiv)
                ' Descriptive settings of the installation are registered as they stand, with no
                ' conversion. This applies whether or not Aktiv is set, so the template decides
                ' what to show for an inactive installation.
                .Variables.Add("Photovoltaik.Bezeichnung", VB_Allgemein.Photovoltaikanlage.Bezeichnung)
                ' The key says Flaeche but the source is Flaeche_Modul. As elsewhere, only the key
                ' text ties the value to the template.
                .Variables.Add("Photovoltaik.Flaeche", VB_Allgemein.Photovoltaikanlage.Flaeche_Modul)
                ' The key says Peakberechnung_Manuell while the source is Berechnung_Peakleistung.
                ' The template depends only on the key.
                .Variables.Add("Photovoltaik.Peakberechnung_Manuell", VB_Allgemein.Photovoltaikanlage.Berechnung_Peakleistung)
                .Variables.Add("Photovoltaik.Peakleistung_Modul", VB_Allgemein.Photovoltaikanlage.Peakleistung_Modul)
                ' Technology and cell type are passed through their _Lang properties, so the
                ' template receives whatever text those properties hold.
                .Variables.Add("Photovoltaik.Technologie", VB_Allgemein.Photovoltaikanlage.Technologie_Lang)
                .Variables.Add("Photovoltaik.Zelltyp", VB_Allgemein.Photovoltaikanlage.Zelltyp_Lang)
                .Variables.Add("Photovoltaik.Art_Verrechnung_Lang", VB_Allgemein.Photovoltaikanlage.Art_Verrechnung_Lang)
                ' The unsuffixed P_peak, P_peak_m and A_PV sit beside the suffixed values of the
                ' three areas below. Nothing here derives one from the other, so any relation
                ' between them comes from the Photovoltaikanlage values themselves.
                .Variables.Add("Photovoltaik.P_peak", VB_Allgemein.Photovoltaikanlage.P_peak)
                .Variables.Add("Photovoltaik.P_peak_m", VB_Allgemein.Photovoltaikanlage.P_peak_m)
                .Variables.Add("Photovoltaik.A_PV", VB_Allgemein.Photovoltaikanlage.A_PV)


                ' Fläche 1
                .Variables.Add("Photovoltaik.Anzahl_1", VB_Allgemein.Photovoltaikanlage.Anzahl_Module_1)
                ' Each of the three areas gets the same seven fields, and the suffix 1 to 3
                ' appears in both the key and the property. Every area is registered even when its
                ' module count is zero. An unused area still reaches the template with whatever
                ' its properties hold.
                .Variables.Add("Photovoltaik.Neigung_1", VB_Allgemein.Photovoltaikanlage.Neigung_1)
                ' The key and the property share the spelling Himmelrichtung, without the s.
                ' Template fields use this exact spelling.
                .Variables.Add("Photovoltaik.Himmelrichtung_1", VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_1)
                .Variables.Add("Photovoltaik.Gebaeudeintegration_1", VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_1)
                ' The per-area values keep the same name stem as the unsuffixed ones above, with
                ' the area number added.
                .Variables.Add("Photovoltaik.P_peak_1", VB_Allgemein.Photovoltaikanlage.P_peak_1)
                .Variables.Add("Photovoltaik.P_peak_m_1", VB_Allgemein.Photovoltaikanlage.P_peak_m_1)
                .Variables.Add("Photovoltaik.A_PV_1", VB_Allgemein.Photovoltaikanlage.A_PV_1)

                ' Fläche 2
                .Variables.Add("Photovoltaik.Anzahl_2", VB_Allgemein.Photovoltaikanlage.Anzahl_Module_2)
                ' Area 2 repeats area 1 field for field. When copying or editing these blocks, the
                ' suffix in the key and in the property must be changed together. Otherwise one
                ' area's data prints under another area's field.
                .Variables.Add("Photovoltaik.Neigung_2", VB_Allgemein.Photovoltaikanlage.Neigung_2)
                .Variables.Add("Photovoltaik.Himmelrichtung_2", VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_2)
                .Variables.Add("Photovoltaik.Gebaeudeintegration_2", VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_2)
                .Variables.Add("Photovoltaik.P_peak_2", VB_Allgemein.Photovoltaikanlage.P_peak_2)
                .Variables.Add("Photovoltaik.P_peak_m_2", VB_Allgemein.Photovoltaikanlage.P_peak_m_2)
                .Variables.Add("Photovoltaik.A_PV_2", VB_Allgemein.Photovoltaikanlage.A_PV_2)

                ' Fläche 3
                .Variables.Add("Photovoltaik.Anzahl_3", VB_Allgemein.Photovoltaikanlage.Anzahl_Module_3)
                ' Area 3 is the last one registered. A fourth area would need its own block of
                ' keys here and matching fields in the template.
                .Variables.Add("Photovoltaik.Neigung_3", VB_Allgemein.Photovoltaikanlage.Neigung_3)
                .Variables.Add("Photovoltaik.Himmelrichtung_3", VB_Allgemein.Photovoltaikanlage.Himmelrichtung_Lang_3)
                .Variables.Add("Photovoltaik.Gebaeudeintegration_3", VB_Allgemein.Photovoltaikanlage.Gebaeudeintegration_Lang_3)
                .Variables.Add("Photovoltaik.P_peak_3", VB_Allgemein.Photovoltaikanlage.P_peak_3)
                .Variables.Add("Photovoltaik.P_peak_m_3", VB_Allgemein.Photovoltaikanlage.P_peak_m_3)
                .Variables.Add("Photovoltaik.A_PV_3", VB_Allgemein.Photovoltaikanlage.A_PV_3)

                'Speicher
                .Variables.Add("Photovoltaik.Speicher_vorhanden", VB_Allgemein.Photovoltaikanlage.Speicher_vorhanden)
                ' Storage usage is passed as its _Lang text. It is registered whether or not
                ' Speicher_vorhanden is set, so the template has to check that flag before showing
                ' storage details.
                .Variables.Add("Photovoltaik.Speicher_Lang", VB_Allgemein.Photovoltaikanlage.Speichernutzung_Lang)
                ' This is the final registration. Any exception on an earlier line skips it,
                ' together with everything else after the failing line.
                .Variables.Add("Photovoltaik.Speicherleistung", VB_Allgemein.Photovoltaikanlage.Speicherleistung)
            End With

        Catch ex As Exception
            ' Any failure shows the message and stack trace and skips the remaining registrations.
            ' Variables added before the failing line stay registered, so the report can print
            ' with only part of this block filled.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

End Class
