' Works out the floor area each supply system serves and adds up the unregulated heat inputs of a
' single-zone building. In the multi-zone case, each system's area is rebuilt from scratch as the
' net area of the zones that point to it. For hot water and heating, that area is weighted by the
' zone's percentage share in each of five slots. In the single-zone case, the whole net area goes
' to the inputs at index (1, 0), or 0 if no system is set. The two heat-input routines read the
' hot-water and heating results at that same index (1, 0), for the actual building and for the
' reference building. Those results must therefore exist before these routines run.
Imports DLL_Structure.Class_Structure
Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Versorgungssysteme nach untergeordneten Nutzungen aufteilen: Zonen und Varianten"

#Region "Versorgungssysteme einer Zone zuordnen"

#Region "Zonen MZM"
    ''' <summary>
    ''' Fills Flaeche on every system of the seven kinds from the zone list, using shared
    ''' module-level arrays indexed from 1. Zones and systems must be loaded before this runs.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Zonen_MZM()

        ' Flächen für die Versorgungssysteme für jede Variante ermitteln (Zone zu Variante)

        '--- Flächen ---'

        ' Beleuchtung
        For i = 1 To VB_Anzahl_Anlage_Beleuchtung
            ' The area is reset before the zone loop because the loop only adds. Without the
            ' reset, calling the method twice would double every area.
            VB_Beleuchtung(i).Flaeche = 0
            For j = 1 To VB_Anzahl_Zonen
                ' A zone adds to a system only if its number equals i. A zone numbered 0, or above
                ' VB_Anzahl_Anlage_Beleuchtung, adds to no lighting system.
                If VB_Zonen(j).Beleuchtung_Nr = i Then VB_Beleuchtung(i).Flaeche += VB_Zonen(j).Nettoflaeche
            Next j
        Next i

        ' Warmwasser
        For i = 1 To VB_Anzahl_Anlage_Warmwasser
            VB_Warmwasser(i).Flaeche = 0
            For j = 1 To VB_Anzahl_Zonen
                ' Each of the five slots is checked on its own. For example, a 200 m² zone with
                ' slot 0 = system 1 at 60 and slot 1 = system 2 at 40 gives system 1 120 m² and
                ' system 2 80 m². If a system appears in two slots, both shares count. Shares that
                ' do not add up to 100 are taken as they are.
                If VB_Zonen(j).Warmwasser_Nr(0) = i Then VB_Warmwasser(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Warmwasser_Anteil(0) / 100)
                If VB_Zonen(j).Warmwasser_Nr(1) = i Then VB_Warmwasser(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Warmwasser_Anteil(1) / 100)
                If VB_Zonen(j).Warmwasser_Nr(2) = i Then VB_Warmwasser(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Warmwasser_Anteil(2) / 100)
                If VB_Zonen(j).Warmwasser_Nr(3) = i Then VB_Warmwasser(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Warmwasser_Anteil(3) / 100)
                If VB_Zonen(j).Warmwasser_Nr(4) = i Then VB_Warmwasser(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Warmwasser_Anteil(4) / 100)
            Next j
        Next i

        ' Heizung
        For i = 1 To VB_Anzahl_Anlage_Heizung
            VB_Heizung(i).Flaeche = 0
            For j = 1 To VB_Anzahl_Zonen
                ' Heating uses the same five-slot, percent-weighted rule as hot water. Example: a
                ' 150 m² zone with slot 0 = system 3 at 100 adds 150 m² to system 3.
                If VB_Zonen(j).Heizung_Nr(0) = i Then VB_Heizung(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Heizung_Anteil(0) / 100)
                If VB_Zonen(j).Heizung_Nr(1) = i Then VB_Heizung(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Heizung_Anteil(1) / 100)
                If VB_Zonen(j).Heizung_Nr(2) = i Then VB_Heizung(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Heizung_Anteil(2) / 100)
                If VB_Zonen(j).Heizung_Nr(3) = i Then VB_Heizung(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Heizung_Anteil(3) / 100)
                If VB_Zonen(j).Heizung_Nr(4) = i Then VB_Heizung(i).Flaeche += VB_Zonen(j).Nettoflaeche * (VB_Zonen(j).Heizung_Anteil(4) / 100)
            Next j
        Next i

        ' Luftaufbereitung
        For i = 1 To VB_Anzahl_Anlage_Luftaufbereitung
            VB_Luftaufbereitung(i).Flaeche = 0
            For j = 1 To VB_Anzahl_Zonen
                ' Air handling, climate cooling, KWK and residential ventilation each have one
                ' system number per zone and no share. So each zone adds its full net area to at
                ' most one system of each kind.
                If VB_Zonen(j).Luftaufbereitung_Nr = i Then VB_Luftaufbereitung(i).Flaeche += VB_Zonen(j).Nettoflaeche
            Next j
        Next i

        ' KLimaKälte
        For i = 1 To VB_Anzahl_Anlage_Klima
            VB_Klima(i).Flaeche = 0
            For j = 1 To VB_Anzahl_Zonen
                If VB_Zonen(j).Klima_Nr = i Then VB_Klima(i).Flaeche += VB_Zonen(j).Nettoflaeche
            Next j
        Next i

        ' KWK
        For i = 1 To VB_Anzahl_Anlage_KWK
            VB_KWK(i).Flaeche = 0
            For j = 1 To VB_Anzahl_Zonen
                If VB_Zonen(j).KWK_Nr = i Then VB_KWK(i).Flaeche += VB_Zonen(j).Nettoflaeche
            Next j
        Next i

        ' Wohnungslüftung
        For i = 1 To VB_Anzahl_Anlage_Wohnungslueftung
            VB_Wohnungslueftung(i).Flaeche = 0
            For j = 1 To VB_Anzahl_Zonen
                If VB_Zonen(j).Wohnungslueftung_Nr = i Then VB_Wohnungslueftung(i).Flaeche += VB_Zonen(j).Nettoflaeche
            Next j
        Next i

    End Sub

#End Region

#Region "Zonen EZM"
    ''' <summary>
    ''' Die Anlagen zu den Zonen eines Einzonengebäude einsetzen
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Zonen_EZM()

        ' Beleuchtung
        If VB_Einzonengebaeude.Beleuchtung_Nr > 0 Then
            ' Any number above 0 gives the whole net area to lighting. A number of 0 or below
            ' gives 0 m².
            VB_Einzonengebaeude.Beleuchtung.Flaeche = VB_Einzonengebaeude.Nettoflaeche
        Else
            VB_Einzonengebaeude.Beleuchtung.Flaeche = 0
        End If

        ' Warmwasser
        If VB_Einzonengebaeude.Warmwasser_Nr(0) > 0 Then
            ' Only slot 0 decides the hot-water area here. The area goes to the inputs at (1, 0),
            ' which is the same index the heat-input sums read from the results.
            VB_Zonen_Eingaben_Warmwasser(1, 0).Flaeche = VB_Einzonengebaeude.Nettoflaeche
        Else
            VB_Zonen_Eingaben_Warmwasser(1, 0).Flaeche = 0
        End If

        ' Heizung
        If VB_Einzonengebaeude.Heizung_Nr(0) > 0 Then
            ' Heating follows the same rule: slot 0 above 0 gives the full net area at (1, 0),
            ' otherwise 0.
            VB_Zonen_Eingaben_Heizung(1, 0).Flaeche = VB_Einzonengebaeude.Nettoflaeche
        Else
            VB_Zonen_Eingaben_Heizung(1, 0).Flaeche = 0
        End If

    End Sub
#End Region

#End Region

#End Region

#Region "Ungeregelte Wärmeeinträge"

    ''' <summary>
    ''' Builds two monthly sums of unregulated heat input, Normal and WE, for the single-zone
    ''' building. Each sum adds the d, s and g losses of hot water and then of heating, all at
    ''' result index (1, 0).
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Einzonengebaeude()
        With VB_Einzonengebaeude
            ' Both sums are replaced with Nullnummer(0) before any Addition. This keeps the result
            ' from building on the values of an earlier call.
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Nullnummer(0)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Nullnummer(0)

            ' Ungeregelte Wärmeeinträge pro Monat aufsummieren
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_d_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_d_l_WE)

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_s_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_s_l_WE)

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_g_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_g_l_WE)

            ' The three heating loss terms follow the three hot-water terms. Dropping one of these
            ' pairs would remove that loss from both the Normal and WE totals.
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_d_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_d_l_WE)

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_s_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_s_l_WE)

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_g_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_g_l_WE)

            ' Summe bilden
            .Summe_ungeregelte_Waermeertraege_Source_Normal.Jahr = Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE.Jahr = Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_WE)

        End With
    End Sub

    ''' <summary>
    ''' Does the same summation as the actual-building routine, but for the reference building and
    ''' its reference result arrays at (1, 0). Any term added to or removed from one routine needs
    ''' the same change in the other to keep the two comparable.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Ungeregelte_Waermeeintraege_Einzonengebaeude_Referenzgebaeude()

        With VB_Einzonengebaeude_Referenzgebaeude

            ' Initialisierung Ungeregelte Wärmeeinträge aus allen Tätigkeiten
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Nullnummer(0)
            ' The reset is needed for the same reason as in the actual-building routine: the
            ' additions below only add to what is already there.
            .Summe_ungeregelte_Waermeertraege_Source_WE = Nullnummer(0)

            ' Ungeregelte Wärmeeinträge pro Monat aufsummieren
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_d_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_d_l_WE)

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_s_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_s_l_WE)

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_g_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_g_l_WE)

            ' The heating loss terms come from VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung, not
            ' from the actual-building heating results.
            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_d_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_d_l_WE)

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_s_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_s_l_WE)

            .Summe_ungeregelte_Waermeertraege_Source_Normal = Addition(.Summe_ungeregelte_Waermeertraege_Source_Normal, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_g_l_Normal)
            .Summe_ungeregelte_Waermeertraege_Source_WE = Addition(.Summe_ungeregelte_Waermeertraege_Source_WE, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_g_l_WE)

            ' Jahressumme für ungeregelte Wärmeeinträge in Monatsliste eintragen
            .Summe_ungeregelte_Waermeertraege_Source_Normal.Jahr = Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_Normal)
            ' The WE annual value is worked out from its own monthly series, separately from the
            ' Normal series.
            .Summe_ungeregelte_Waermeertraege_Source_WE.Jahr = Jahressumme(.Summe_ungeregelte_Waermeertraege_Source_WE)

        End With

    End Sub

#End Region

End Module
