Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Gesamtergebnisse"

    ''' <summary>
    ''' Totals of the multi-zone building. Every active, named zone adds its lighting, hot water,
    ''' heating and cooling results to the system it is assigned to and to the building totals.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Gesamtergebnisse()
        ' Single zone False and reference False: the totals go to VB_Allgemein.Nichtwohnbau and to
        ' the systems' own fields.
        Gesamtergebnisse_Bilden(VB_Allgemein.Nichtwohnbau, False, False)
    End Sub

    ''' <summary>
    ''' Totals of the multi-zone reference building. The primary energy is reduced by the
    ''' reference factor of each zone's room temperature class, as in the single-zone reference.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Gesamtergebnisse_Referenzgebaeude()
        ' The reference totals go to Nichtwohnbau_Referenzgebaeude; the systems receive their
        ' share in their _Referenzgebaeude fields, leaving their own fields untouched.
        Gesamtergebnisse_Bilden(VB_Allgemein.Nichtwohnbau_Referenzgebaeude, False, True)
    End Sub

    ''' <summary>
    ''' Totals of the single-zone building, from the results in slot 1 (group 0).
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude()
        ' Referenz is False here, so the single-zone totals get no room-temperature reduction;
        ' only the KfW multiplier applies.
        Gesamtergebnisse_Bilden(VB_Allgemein.Nichtwohnbau_Einzonengebaeude, True, False)
    End Sub

    ''' <summary>
    ''' G is ByRef, so the totals are written straight into the VB_Allgemein block the caller
    ''' passes. The routine resets every total it accumulates, then walks the zones once, adding
    ''' each zone's system results to its assigned system, to G and to the energy-carrier ledger,
    ''' and only then forms the yearly sums, envelope values and emissions. The yearly sums must
    ''' come after all zones are added, since they are built from the accumulated months.
    ''' </summary>
    Private Sub Gesamtergebnisse_Bilden(ByRef G As VarNichtwohnbau_und_Wohnbau, ByVal Einzonen As Boolean, ByVal Referenz As Boolean)
        ' Legislation, reason and calculation method are read from the actual building's blocks
        ' even for the reference totals; they only select the multipliers below.
        Dim Gesetz As Integer = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
        Dim Anlass As Integer = CInt(VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung)
        Dim Berechnungsart As Integer = CInt(VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart)

        ' Each of the four result arrays is the actual or the reference set; lighting and cooling
        ' hold one slot per zone, hot water and heating one per zone and group.
        Dim Erg_Beleuchtung() As VarBeleuchtungErgebnisse = If(Referenz, VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung, VB_Zonen_Ergebnisse_Beleuchtung)
        Dim Erg_Klima() As VarKlimaErgebnisse = If(Referenz, VB_Zonen_Referenzgebaeude_Ergebnisse_Klima, VB_Zonen_Ergebnisse_Klima)
        Dim Erg_Warmwasser(,) As VarWarmwasserErgebnisse = If(Referenz, VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser, VB_Zonen_Ergebnisse_Warmwasser)
        Dim Erg_Heizung(,) As VarHeizungErgebnisse = If(Referenz, VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung, VB_Zonen_Ergebnisse_Heizung)

        ' Totals of the building
        With G
            ' Every total starts at zero because the helpers below only add to it; without the
            ' reset a second run would add onto the first.
            .Q_f_BW = Nullnummer(0) : .Q_f_HW = Nullnummer(0) : .Q_p = Nullnummer(0) : .Q_p_ohne_Abschlag = Nullnummer(0) : .Q_p_KfW = Nullnummer(0)
            .Q_w_b = Nullnummer(0) : .Q_w_outg = Nullnummer(0) : .Q_w_Solar = Nullnummer(0)
            .Q_h_b = Nullnummer(0) : .Q_h_outg = Nullnummer(0) : .Q_h_Solar = Nullnummer(0)
            .Q_l_f_BW = Nullnummer(0) : .Q_w_f_BW = Nullnummer(0) : .Q_h_f_BW = Nullnummer(0) : .Q_v_f_BW = Nullnummer(0) : .Q_c_f_BW = Nullnummer(0)
            .Q_l_f_HW = Nullnummer(0) : .Q_w_f_HW = Nullnummer(0) : .Q_h_f_HW = Nullnummer(0) : .Q_v_f_HW = Nullnummer(0) : .Q_c_f_HW = Nullnummer(0)
            .Q_l_p = Nullnummer(0) : .Q_w_p = Nullnummer(0) : .Q_h_p = Nullnummer(0) : .Q_v_p = Nullnummer(0) : .Q_c_p = Nullnummer(0)
            .Q_l_p_ohne_Abschlag = Nullnummer(0) : .Q_w_p_ohne_Abschlag = Nullnummer(0) : .Q_h_p_ohne_Abschlag = Nullnummer(0) : .Q_v_p_ohne_Abschlag = Nullnummer(0) : .Q_c_p_ohne_Abschlag = Nullnummer(0)
            .Q_l_p_KfW = Nullnummer(0) : .Q_w_p_KfW = Nullnummer(0) : .Q_h_p_KfW = Nullnummer(0) : .Q_v_p_KfW = Nullnummer(0) : .Q_c_p_KfW = Nullnummer(0)
            .Gesamtbruttoflaeche = 0 : .Gesamtnettoflaeche = 0 : .Gesamtnutzflaeche = 0
            .Gesamtbruttovolumen = 0 : .Gesamtnettovolumen = 0 : .Anzahl_Zonen = 0
        End With

        ' Totals of the systems: the single-zone systems, or every system of the multi-zone
        ' building, whose reference results go to its fields ending in _Referenzgebaeude.
        If Einzonen Then
            Beleuchtung_Zuruecksetzen(VB_Beleuchtung_Einzonengebaeude)
            Warmwasser_Zuruecksetzen(VB_Warmwasser_Einzonengebaeude)
            Heizung_Zuruecksetzen(VB_Heizung_Einzonengebaeude)
            Klima_Zuruecksetzen(VB_Klima_Einzonengebaeude)
        ElseIf Not Referenz Then
            ' The system loops run from 0 to the count inclusive, so index 0 is reset too; the
            ' yearly sums use the same bounds.
            For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Beleuchtung) : Beleuchtung_Zuruecksetzen(VB_Beleuchtung(i)) : Next
            For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Warmwasser) : Warmwasser_Zuruecksetzen(VB_Warmwasser(i)) : Next
            For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Heizung) : Heizung_Zuruecksetzen(VB_Heizung(i)) : Next
            For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Klima) : Klima_Zuruecksetzen(VB_Klima(i)) : Next
        Else
            ' In the reference run only the _Referenzgebaeude fields of the systems are cleared;
            ' the actual building's system totals stay as they were.
            Systeme_Referenz(0)
        End If

        ' The carrier ledger keeps actual and reference results in separate fields, so only the
        ' variant being built is cleared and the other survives for later use.
        For A As Integer = 0 To CInt(VB_Anzahl_Primaerenergiefaktoren)
            With VB_Konstante.Primaerenergiefaktor(A)
                If Referenz Then
                    .EE_BW_Ergebnis_Referenzgebaeude = Nullnummer(0) : .EE_HW_Ergebnis_Referenzgebaeude = Nullnummer(0) : .PE_Ergebnis_Referenzgebaeude = Nullnummer(0)
                Else
                    .EE_BW_Ergebnis = Nullnummer(0) : .EE_HW_Ergebnis = Nullnummer(0) : .PE_Ergebnis = Nullnummer(0)
                End If
            End With
        Next

        ' Single-zone mode runs exactly one pass with Nr = 1.
        For Nr As Integer = 1 To If(Einzonen, 1, CInt(VB_Anzahl_Zonen))
            Dim Zone As VarZonen
            If Einzonen Then
                ' The single-zone structures are not checked for Aktiv or name.
                Zone = If(Referenz, VB_Einzonengebaeude_Referenzgebaeude, VB_Einzonengebaeude)
            Else
                Zone = If(Referenz, VB_Zonen_Referenzgebaeude(Nr), VB_Zonen(Nr))
                ' Zone is assigned before the check, but the check always reads VB_Zonen, so the
                ' reference totals skip exactly the zones the actual totals skip.
                If Not (VB_Zonen(Nr).Aktiv And VB_Zonen(Nr).Bezeichnung <> "") Then Continue For
            End If

            ' The reference building is reduced by the factor of the room temperature class; the
            ' single-zone model uses class 0 as its reference routine does.
            Dim Multiplikator As Single = 1
            ' Multiplikator stays 1 for the actual building, while the KfW multiplier is applied
            ' in both variants. Example: a multiplier of 0.9 on a zone's monthly primary energy of
            ' 100 adds 90 to Q_p and 100 to Q_p_ohne_Abschlag.
            If Referenz Then Multiplikator = Auswahl_Multiplikator(Gesetz, Anlass, Berechnungsart, If(Einzonen, 0, CInt(Zone.Raum_Solltemperatur)))
            Dim Multiplikator_KfW As Single = Auswahl_Multiplikator_KfW(Gesetz, Anlass, Berechnungsart, If(Einzonen, 0, CInt(Zone.Raum_Solltemperatur)))

            With G
                ' Zone sizes add up over the zones taken, with the net volume total taking the
                ' ventilation volume; Anzahl_Zonen counts only zones that pass the check.
                .Gesamtbruttoflaeche += Zone.Bruttoflaeche
                .Gesamtnettoflaeche += Zone.Nettoflaeche
                .Gesamtnutzflaeche += Zone.Nutzflaeche
                .Gesamtbruttovolumen += Zone.Bruttovolumen
                .Gesamtnettovolumen += Zone.Lueftungsvolumen
                .Anzahl_Zonen += 1
            End With

            If Einzonen Then
                ' The single zone's lighting and cooling results sit in slot 1.
                Beleuchtung_Addieren(VB_Beleuchtung_Einzonengebaeude, G, Erg_Beleuchtung(1), Multiplikator, Multiplikator_KfW, Referenz)
                Klima_Addieren(VB_Klima_Einzonengebaeude, G, Erg_Klima(1), Multiplikator, Multiplikator_KfW, Referenz)
            ElseIf Referenz Then
                ' For the reference, each zone is first summed into fresh temporary systems, which
                ' therefore hold only this zone's values, and Art 1 then adds those into the
                ' _Referenzgebaeude fields of the system the actual zone is assigned to. G and the
                ' reference carrier ledger are still booked directly by the Addieren calls.
                Dim Beleuchtung As New VarBeleuchtung, Klima As New VarKlima
                Beleuchtung_Addieren(Beleuchtung, G, Erg_Beleuchtung(Nr), Multiplikator, Multiplikator_KfW, Referenz)
                Klima_Addieren(Klima, G, Erg_Klima(Nr), Multiplikator, Multiplikator_KfW, Referenz)
                Beleuchtung_Referenz(VB_Beleuchtung(CInt(VB_Zonen(Nr).Beleuchtung_Nr)), Beleuchtung, 1)
                Klima_Referenz(VB_Klima(CInt(VB_Zonen(Nr).Klima_Nr)), Klima, 1)
            Else
                ' The actual building adds directly into the system the zone is assigned to, so
                ' zones sharing a system accumulate there.
                Beleuchtung_Addieren(VB_Beleuchtung(CInt(Zone.Beleuchtung_Nr)), G, Erg_Beleuchtung(Nr), Multiplikator, Multiplikator_KfW, Referenz)
                Klima_Addieren(VB_Klima(CInt(Zone.Klima_Nr)), G, Erg_Klima(Nr), Multiplikator, Multiplikator_KfW, Referenz)
            End If

            ' The single zone uses only group 0.
            For Gruppe As Integer = 0 To If(Einzonen, 0, 4)
                ' The carriers normally come from the zone's own generators; for the reference
                ' they are replaced by the carrier of the reference system the group points to
                ' through Referenzanlage. The carrier decides which ledger entry receives the heat
                ' energy.
                Dim Traeger_Warmwasser As Integer = CInt(Zone.Warmwasser(Gruppe).Erzeuger_Energietraeger)
                Dim Traeger_Heizung As Integer = CInt(Zone.Heizung(Gruppe).Erzeuger_Energietraeger)
                If Referenz Then
                    Traeger_Warmwasser = CInt(VB_Warmwasser_Referenzgebaeude(CInt(Zone.Warmwasser(Gruppe).Referenzanlage)).Erzeuger_Energietraeger)
                    Traeger_Heizung = CInt(VB_Heizung_Referenzgebaeude(CInt(Zone.Heizung(Gruppe).Referenzanlage)).Erzeuger_Energietraeger)
                End If
                If Einzonen Then
                    ' Each single-zone pass reads result slot (1, 0).
                    Warmwasser_Addieren(VB_Warmwasser_Einzonengebaeude, G, Erg_Warmwasser(1, 0), Multiplikator, Multiplikator_KfW, Traeger_Warmwasser, Referenz)
                    Heizung_Addieren(VB_Heizung_Einzonengebaeude, G, Erg_Heizung(1, 0), Multiplikator, Multiplikator_KfW, Traeger_Heizung, Referenz)
                ElseIf Referenz Then
                    ' The same temporary-system pattern as for lighting and cooling, per group;
                    ' the target system is the one VB_Zonen names for that group.
                    Dim Warmwasser As New VarWarmwasser, Heizung As New VarHeizung
                    Warmwasser_Addieren(Warmwasser, G, Erg_Warmwasser(Nr, Gruppe), Multiplikator, Multiplikator_KfW, Traeger_Warmwasser, Referenz)
                    Heizung_Addieren(Heizung, G, Erg_Heizung(Nr, Gruppe), Multiplikator, Multiplikator_KfW, Traeger_Heizung, Referenz)
                    Warmwasser_Referenz(VB_Warmwasser(CInt(VB_Zonen(Nr).Warmwasser_Nr(Gruppe))), Warmwasser, 1)
                    Heizung_Referenz(VB_Heizung(CInt(VB_Zonen(Nr).Heizung_Nr(Gruppe))), Heizung, 1)
                Else
                    Warmwasser_Addieren(VB_Warmwasser(CInt(Zone.Warmwasser_Nr(Gruppe))), G, Erg_Warmwasser(Nr, Gruppe), Multiplikator, Multiplikator_KfW, Traeger_Warmwasser, Referenz)
                    Heizung_Addieren(VB_Heizung(CInt(Zone.Heizung_Nr(Gruppe))), G, Erg_Heizung(Nr, Gruppe), Multiplikator, Multiplikator_KfW, Traeger_Heizung, Referenz)
                End If
            Next
        Next

        ' The yearly sums are formed only after all zones are added, from the accumulated monthly
        ' values.
        If Einzonen Then
            Beleuchtung_Jahr(VB_Beleuchtung_Einzonengebaeude)
            Warmwasser_Jahr(VB_Warmwasser_Einzonengebaeude)
            Heizung_Jahr(VB_Heizung_Einzonengebaeude)
            Klima_Jahr(VB_Klima_Einzonengebaeude)
        ElseIf Not Referenz Then
            For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Beleuchtung) : Beleuchtung_Jahr(VB_Beleuchtung(i)) : Next
            For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Warmwasser) : Warmwasser_Jahr(VB_Warmwasser(i)) : Next
            For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Heizung) : Heizung_Jahr(VB_Heizung(i)) : Next
            For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Klima) : Klima_Jahr(VB_Klima(i)) : Next
        Else
            ' Art 2 forms the yearly sums of the _Referenzgebaeude fields of every system.
            Systeme_Referenz(2)
        End If

        With G
            ' The building totals' yearly values are recomputed from their months, as the systems'
            ' yearly values are.
            .Q_f_BW.Jahr = Jahressumme(.Q_f_BW)
            .Q_f_HW.Jahr = Jahressumme(.Q_f_HW)
            .Q_p.Jahr = Jahressumme(.Q_p)
            .Q_p_ohne_Abschlag.Jahr = Jahressumme(.Q_p_ohne_Abschlag)
            .Q_p_KfW.Jahr = Jahressumme(.Q_p_KfW)
            ' The demands and the shares per use are yearly sums of their months too: the results of
            ' the systems do not all carry a year value.
            .Q_w_b.Jahr = Jahressumme(.Q_w_b) : .Q_w_outg.Jahr = Jahressumme(.Q_w_outg) : .Q_w_Solar.Jahr = Jahressumme(.Q_w_Solar)
            .Q_h_b.Jahr = Jahressumme(.Q_h_b) : .Q_h_outg.Jahr = Jahressumme(.Q_h_outg) : .Q_h_Solar.Jahr = Jahressumme(.Q_h_Solar)
            .Q_l_f_BW.Jahr = Jahressumme(.Q_l_f_BW) : .Q_w_f_BW.Jahr = Jahressumme(.Q_w_f_BW) : .Q_h_f_BW.Jahr = Jahressumme(.Q_h_f_BW) : .Q_v_f_BW.Jahr = Jahressumme(.Q_v_f_BW) : .Q_c_f_BW.Jahr = Jahressumme(.Q_c_f_BW)
            .Q_l_f_HW.Jahr = Jahressumme(.Q_l_f_HW) : .Q_w_f_HW.Jahr = Jahressumme(.Q_w_f_HW) : .Q_h_f_HW.Jahr = Jahressumme(.Q_h_f_HW) : .Q_v_f_HW.Jahr = Jahressumme(.Q_v_f_HW) : .Q_c_f_HW.Jahr = Jahressumme(.Q_c_f_HW)
            .Q_l_p.Jahr = Jahressumme(.Q_l_p) : .Q_w_p.Jahr = Jahressumme(.Q_w_p) : .Q_h_p.Jahr = Jahressumme(.Q_h_p) : .Q_v_p.Jahr = Jahressumme(.Q_v_p) : .Q_c_p.Jahr = Jahressumme(.Q_c_p)

            ' Envelope areas of the building, from the component totals.
            With VB_Allgemein.BauteilErgebnisse
                ' The enclosing area includes windows and roof windows, while the outer wall area
                ' does not; door areas come from the basement and window results.
                G.Umfassungsflaeche = .Wand.Umfassungsflaeche + .Sohle.Umfassungsflaeche + .Decke.Umfassungsflaeche + .Dach.Umfassungsflaeche + .Abseite.Umfassungsflaeche + .Keller.Umfassungsflaeche + .Fenster.Umfassungsflaeche + .Dachfenster.Umfassungsflaeche
                G.Aussenwandflaeche = .Wand.Aussenwandflaeche + .Sohle.Aussenwandflaeche + .Decke.Aussenwandflaeche + .Dach.Aussenwandflaeche + .Abseite.Aussenwandflaeche + .Keller.Aussenwandflaeche
                G.Fensterflaeche_ohne_Tuer = .Fenster.Fensterflaeche + .Dachfenster.Fensterflaeche
                G.Tuerflaeche = .Keller.Tuerflaeche + .Fenster.Tuerflaeche
                ' Fensterflaeche counts the doors as well.
                G.Fensterflaeche = G.Fensterflaeche_ohne_Tuer + G.Tuerflaeche
            End With
            ' The share relates windows to windows plus outer walls. The guard sets 0 when there
            ' is no window area, which also avoids dividing by zero when both areas are zero.
            ' Example: 30 of window and 70 of wall give 30 / 100 = 0.3.
            If .Fensterflaeche > 0 Then
                .Fensterflaechenanteil = .Fensterflaeche / (.Fensterflaeche + .Aussenwandflaeche)
            Else
                .Fensterflaechenanteil = 0
            End If

            ' Transmission heat loss per envelope area; the reference building adds 10 percent as
            ' its single-zone routine does.
            Dim D As Single
            ' D sums the component values of all eight component groups, taking the reference
            ' components for the reference building.
            With VB_Allgemein.BauteilErgebnisse
                If Referenz Then
                    D = .Wand_Referenzgebaeude.FXUA_UWB_Aussenbauteile + .Sohle_Referenzgebaeude.FXUA_UWB_Aussenbauteile + .Decke_Referenzgebaeude.FXUA_UWB_Aussenbauteile + .Dach_Referenzgebaeude.FXUA_UWB_Aussenbauteile +
                        .Abseite_Referenzgebaeude.FXUA_UWB_Aussenbauteile + .Keller_Referenzgebaeude.FXUA_UWB_Aussenbauteile + .Fenster_Referenzgebaeude.FXUA_UWB_Aussenbauteile + .Dachfenster_Referenzgebaeude.FXUA_UWB_Aussenbauteile
                Else
                    D = .Wand.FXUA_UWB_Aussenbauteile + .Sohle.FXUA_UWB_Aussenbauteile + .Decke.FXUA_UWB_Aussenbauteile + .Dach.FXUA_UWB_Aussenbauteile +
                        .Abseite.FXUA_UWB_Aussenbauteile + .Keller.FXUA_UWB_Aussenbauteile + .Fenster.FXUA_UWB_Aussenbauteile + .Dachfenster.FXUA_UWB_Aussenbauteile
                End If
            End With
            ' Example: D = 500 over an enclosing area of 1000 gives 0.5, or 0.55 for the
            ' reference. With no enclosing area the value is set to 0 instead of dividing.
            If .Umfassungsflaeche > 0 Then
                .HT_vorh = D / .Umfassungsflaeche * If(Referenz, 1.1, 1)
            Else
                .HT_vorh = 0
            End If

            ' Emissions are rebuilt from the carrier ledger of the same variant: each carrier's
            ' yearly HW end energy is multiplied by its emission factor and divided by 1000.
            ' Example: a factor of 200 and 5000 give 1000 for that carrier. The Jahr field is used
            ' as the additions left it, because no Jahressumme is applied to the ledger.
            .CO2 = 0 : .SO2 = 0 : .NO2 = 0 : .CO = 0
            For E As Integer = 0 To CInt(VB_Anzahl_Primaerenergiefaktoren)
                With VB_Konstante.Primaerenergiefaktor(E)
                    Dim Endenergie As Single = If(Referenz, .EE_HW_Ergebnis_Referenzgebaeude.Jahr, .EE_HW_Ergebnis.Jahr)
                    G.CO2 += .Faktor_CO2 * Endenergie / 1000
                    G.SO2 += .Faktor_SO2 * Endenergie / 1000
                    G.NO2 += .Faktor_NO2 * Endenergie / 1000
                    G.CO += .Faktor_CO * Endenergie / 1000
                End With
            Next
        End With
    End Sub

    ''' <summary>
    ''' Applies one Art to every system of all four kinds, index 0 included. S is Nothing because
    ''' Art 0 and 2 do not read it.
    ''' </summary>
    Private Sub Systeme_Referenz(ByVal Art As Integer)
        For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Beleuchtung) : Beleuchtung_Referenz(VB_Beleuchtung(i), Nothing, Art) : Next
        For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Warmwasser) : Warmwasser_Referenz(VB_Warmwasser(i), Nothing, Art) : Next
        For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Heizung) : Heizung_Referenz(VB_Heizung(i), Nothing, Art) : Next
        For i As Integer = 0 To CInt(VB_Anzahl_Anlage_Klima) : Klima_Referenz(VB_Klima(i), Nothing, Art) : Next
    End Sub

    ''' <summary>
    ''' Books final and primary energy on the energy carrier, for the building or its reference.
    ''' </summary>
    Private Sub Traeger_Addieren(ByVal Traeger As Integer, ByVal BW As VarErgebnisse, ByVal HW As VarErgebnisse, ByVal P As VarErgebnisse, ByVal Referenz As Boolean)
        ' Traeger indexes VB_Konstante.Primaerenergiefaktor: lighting, cooling and auxiliary
        ' energy use entry 10, and heat uses the generator's carrier. The ledger is zeroed for the
        ' variant being built before the zones are walked.
        With VB_Konstante.Primaerenergiefaktor(Traeger)
            If Referenz Then
                .EE_BW_Ergebnis_Referenzgebaeude = Addition(.EE_BW_Ergebnis_Referenzgebaeude, BW)
                .EE_HW_Ergebnis_Referenzgebaeude = Addition(.EE_HW_Ergebnis_Referenzgebaeude, HW)
                .PE_Ergebnis_Referenzgebaeude = Addition(.PE_Ergebnis_Referenzgebaeude, P)
            Else
                .EE_BW_Ergebnis = Addition(.EE_BW_Ergebnis, BW)
                .EE_HW_Ergebnis = Addition(.EE_HW_Ergebnis, HW)
                .PE_Ergebnis = Addition(.PE_Ergebnis, P)
            End If
        End With
    End Sub

    Private Sub Beleuchtung_Zuruecksetzen(ByRef S As VarBeleuchtung)
        ' Clears the five lighting totals the additions fill; S is ByRef, so the array element
        ' itself is changed.
        S.Q_l_f_BW = Nullnummer(0) : S.Q_l_f_HW = Nullnummer(0) : S.Q_l_p = Nullnummer(0) : S.Q_l_p_ohne_Abschlag = Nullnummer(0) : S.Q_l_p_KfW = Nullnummer(0)
    End Sub

    Private Sub Beleuchtung_Addieren(ByRef S As VarBeleuchtung, ByRef G As VarNichtwohnbau_und_Wohnbau, ByVal E As VarBeleuchtungErgebnisse, ByVal Multiplikator As Single, ByVal Multiplikator_KfW As Single, ByVal Referenz As Boolean)
        ' The normal and residential parts are added first. p is the reduced primary energy,
        ' p_ohne the unreduced one and p_KfW the KfW-weighted one; all three come from the same
        ' sum, so with both multipliers at 1 they are equal. Each value is booked on the system,
        ' on G's overall total and on G's lighting share.
        Dim f_BW As VarErgebnisse = Addition(E.Q_l_f_BW_Normal, E.Q_l_f_BW_WE)
        Dim f_HW As VarErgebnisse = Addition(E.Q_l_f_HW_Normal, E.Q_l_f_HW_WE)
        Dim p_ohne As VarErgebnisse = Addition(E.Q_l_p_Normal, E.Q_l_p_WE)
        Dim p As VarErgebnisse = Multiplikation(p_ohne, Multiplikator)
        Dim p_KfW As VarErgebnisse = Multiplikation(p_ohne, Multiplikator_KfW)
        S.Q_l_f_BW = Addition(S.Q_l_f_BW, f_BW) : S.Q_l_f_HW = Addition(S.Q_l_f_HW, f_HW)
        S.Q_l_p = Addition(S.Q_l_p, p) : S.Q_l_p_ohne_Abschlag = Addition(S.Q_l_p_ohne_Abschlag, p_ohne) : S.Q_l_p_KfW = Addition(S.Q_l_p_KfW, p_KfW)
        G.Q_f_BW = Addition(G.Q_f_BW, f_BW) : G.Q_l_f_BW = Addition(G.Q_l_f_BW, f_BW)
        G.Q_f_HW = Addition(G.Q_f_HW, f_HW) : G.Q_l_f_HW = Addition(G.Q_l_f_HW, f_HW)
        G.Q_p = Addition(G.Q_p, p) : G.Q_l_p = Addition(G.Q_l_p, p)
        G.Q_p_ohne_Abschlag = Addition(G.Q_p_ohne_Abschlag, p_ohne) : G.Q_l_p_ohne_Abschlag = Addition(G.Q_l_p_ohne_Abschlag, p_ohne)
        G.Q_p_KfW = Addition(G.Q_p_KfW, p_KfW) : G.Q_l_p_KfW = Addition(G.Q_l_p_KfW, p_KfW)
        ' Lighting runs on electricity (entry 10).
        Traeger_Addieren(10, f_BW, f_HW, p, Referenz)
    End Sub

    ''' <summary>
    ''' Recomputes the yearly values of the system's lighting totals once all zones are in.
    ''' </summary>
    Private Sub Beleuchtung_Jahr(ByRef S As VarBeleuchtung)
        S.Q_l_b.Jahr = Jahressumme(S.Q_l_b)
        S.Q_l_f_BW.Jahr = Jahressumme(S.Q_l_f_BW) : S.Q_l_f_HW.Jahr = Jahressumme(S.Q_l_f_HW)
        S.Q_l_p.Jahr = Jahressumme(S.Q_l_p) : S.Q_l_p_ohne_Abschlag.Jahr = Jahressumme(S.Q_l_p_ohne_Abschlag) : S.Q_l_p_KfW.Jahr = Jahressumme(S.Q_l_p_KfW)
    End Sub

    Private Sub Klima_Zuruecksetzen(ByRef S As VarKlima)
        ' Clears the cooling totals on the system; S is ByRef.
        S.Q_c_f_BW = Nullnummer(0) : S.Q_c_f_HW = Nullnummer(0) : S.Q_c_p = Nullnummer(0) : S.Q_c_p_aux = Nullnummer(0)
        S.Q_c_p_ohne_Abschlag = Nullnummer(0) : S.Q_c_p_aux_ohne_Abschlag = Nullnummer(0) : S.Q_c_p_KfW = Nullnummer(0)
    End Sub

    Private Sub Klima_Addieren(ByRef S As VarKlima, ByRef G As VarNichtwohnbau_und_Wohnbau, ByVal E As VarKlimaErgebnisse, ByVal Multiplikator As Single, ByVal Multiplikator_KfW As Single, ByVal Referenz As Boolean)
        ' Cooling books like lighting: no auxiliary energy is split off, and the whole final and
        ' primary energy goes to entry 10.
        Dim f_BW As VarErgebnisse = Addition(E.Q_c_f_BW_Normal, E.Q_c_f_BW_WE)
        Dim f_HW As VarErgebnisse = Addition(E.Q_c_f_HW_Normal, E.Q_c_f_HW_WE)
        Dim p_ohne As VarErgebnisse = Addition(E.Q_c_p_Normal, E.Q_c_p_WE)
        Dim p As VarErgebnisse = Multiplikation(p_ohne, Multiplikator)
        Dim p_KfW As VarErgebnisse = Multiplikation(p_ohne, Multiplikator_KfW)
        S.Q_c_f_BW = Addition(S.Q_c_f_BW, f_BW) : S.Q_c_f_HW = Addition(S.Q_c_f_HW, f_HW)
        S.Q_c_p = Addition(S.Q_c_p, p) : S.Q_c_p_ohne_Abschlag = Addition(S.Q_c_p_ohne_Abschlag, p_ohne) : S.Q_c_p_KfW = Addition(S.Q_c_p_KfW, p_KfW)
        G.Q_f_BW = Addition(G.Q_f_BW, f_BW) : G.Q_c_f_BW = Addition(G.Q_c_f_BW, f_BW)
        G.Q_f_HW = Addition(G.Q_f_HW, f_HW) : G.Q_c_f_HW = Addition(G.Q_c_f_HW, f_HW)
        G.Q_p = Addition(G.Q_p, p) : G.Q_c_p = Addition(G.Q_c_p, p)
        G.Q_p_ohne_Abschlag = Addition(G.Q_p_ohne_Abschlag, p_ohne) : G.Q_c_p_ohne_Abschlag = Addition(G.Q_c_p_ohne_Abschlag, p_ohne)
        G.Q_p_KfW = Addition(G.Q_p_KfW, p_KfW) : G.Q_c_p_KfW = Addition(G.Q_c_p_KfW, p_KfW)
        ' Cooling runs on electricity (entry 10).
        Traeger_Addieren(10, f_BW, f_HW, p, Referenz)
    End Sub

    Private Sub Klima_Jahr(ByRef S As VarKlima)
        ' The yearly sums also cover the auxiliary fields of the cooling system.
        S.Q_c_b.Jahr = Jahressumme(S.Q_c_b)
        S.Q_c_f_BW.Jahr = Jahressumme(S.Q_c_f_BW) : S.Q_c_f_BW_aux.Jahr = Jahressumme(S.Q_c_f_BW_aux)
        S.Q_c_f_HW.Jahr = Jahressumme(S.Q_c_f_HW) : S.Q_c_f_HW_aux.Jahr = Jahressumme(S.Q_c_f_HW_aux)
        S.Q_c_p.Jahr = Jahressumme(S.Q_c_p) : S.Q_c_p_aux.Jahr = Jahressumme(S.Q_c_p_aux)
        S.Q_c_p_ohne_Abschlag.Jahr = Jahressumme(S.Q_c_p_ohne_Abschlag) : S.Q_c_p_aux_ohne_Abschlag.Jahr = Jahressumme(S.Q_c_p_aux_ohne_Abschlag)
        S.Q_c_p_KfW.Jahr = Jahressumme(S.Q_c_p_KfW) : S.Q_c_p_aux_KfW.Jahr = Jahressumme(S.Q_c_p_aux_KfW)
    End Sub

    Private Sub Warmwasser_Zuruecksetzen(ByRef S As VarWarmwasser)
        ' Clears the heat and auxiliary totals of the hot-water system.
        S.Q_w_b = Nullnummer(0) : S.Q_w_outg = Nullnummer(0) : S.Q_w_solar = Nullnummer(0)
        S.Q_w_f_BW = Nullnummer(0) : S.Q_w_f_BW_aux = Nullnummer(0) : S.Q_w_f_HW = Nullnummer(0) : S.Q_w_f_HW_aux = Nullnummer(0)
        S.Q_w_p = Nullnummer(0) : S.Q_w_p_aux = Nullnummer(0) : S.Q_w_p_ohne_Abschlag = Nullnummer(0) : S.Q_w_p_aux_ohne_Abschlag = Nullnummer(0)
        S.Q_w_p_KfW = Nullnummer(0) : S.Q_w_p_aux_KfW = Nullnummer(0)
    End Sub

    Private Sub Warmwasser_Addieren(ByRef S As VarWarmwasser, ByRef G As VarNichtwohnbau_und_Wohnbau, ByVal E As VarWarmwasserErgebnisse, ByVal Multiplikator As Single, ByVal Multiplikator_KfW As Single, ByVal Traeger As Integer, ByVal Referenz As Boolean)
        ' Hot water has auxiliary energy. On the system, heat and auxiliary parts stay in separate
        ' fields, while G's totals and hot-water shares take both together through the three-part
        ' Addition. Example: f_BW 100 and auxiliary 5 in a month add 100 and 5 to the system, 105
        ' to G.Q_f_BW and G.Q_w_f_BW, 100 to the generator's carrier and 5 to entry 10.
        Dim b_ As VarErgebnisse = Addition(E.Q_w_b_Normal, E.Q_w_b_WE)
        ' The output is taken after the solar deduction.
        Dim outg As VarErgebnisse = Addition(E.Q_w_outg_mit_Solarabzug_Normal, E.Q_w_outg_mit_Solarabzug_WE)
        Dim sol As VarErgebnisse = Addition(E.Q_w_sol_Normal, E.Q_w_sol_WE)
        Dim f_BW As VarErgebnisse = Addition(E.Q_w_f_BW_Normal, E.Q_w_f_BW_WE)
        Dim f_BW_aux As VarErgebnisse = Addition(E.Q_w_f_BW_aux_Normal, E.Q_w_f_BW_aux_WE)
        Dim f_HW As VarErgebnisse = Addition(E.Q_w_f_HW_Normal, E.Q_w_f_HW_WE)
        Dim f_HW_aux As VarErgebnisse = Addition(E.Q_w_f_HW_aux_Normal, E.Q_w_f_HW_aux_WE)
        Dim p_ohne As VarErgebnisse = Addition(E.Q_w_p_Normal, E.Q_w_p_WE)
        Dim p_aux_ohne As VarErgebnisse = Addition(E.Q_w_p_aux_Normal, E.Q_w_p_aux_WE)
        ' Heat and auxiliary primary energy get the same multipliers.
        Dim p As VarErgebnisse = Multiplikation(p_ohne, Multiplikator), p_aux As VarErgebnisse = Multiplikation(p_aux_ohne, Multiplikator)
        Dim p_KfW As VarErgebnisse = Multiplikation(p_ohne, Multiplikator_KfW), p_aux_KfW As VarErgebnisse = Multiplikation(p_aux_ohne, Multiplikator_KfW)
        S.Q_w_b = Addition(S.Q_w_b, b_) : S.Q_w_outg = Addition(S.Q_w_outg, outg) : S.Q_w_solar = Addition(S.Q_w_solar, sol)
        S.Q_w_f_BW = Addition(S.Q_w_f_BW, f_BW) : S.Q_w_f_BW_aux = Addition(S.Q_w_f_BW_aux, f_BW_aux)
        S.Q_w_f_HW = Addition(S.Q_w_f_HW, f_HW) : S.Q_w_f_HW_aux = Addition(S.Q_w_f_HW_aux, f_HW_aux)
        S.Q_w_p = Addition(S.Q_w_p, p) : S.Q_w_p_aux = Addition(S.Q_w_p_aux, p_aux)
        S.Q_w_p_ohne_Abschlag = Addition(S.Q_w_p_ohne_Abschlag, p_ohne) : S.Q_w_p_aux_ohne_Abschlag = Addition(S.Q_w_p_aux_ohne_Abschlag, p_aux_ohne)
        S.Q_w_p_KfW = Addition(S.Q_w_p_KfW, p_KfW) : S.Q_w_p_aux_KfW = Addition(S.Q_w_p_aux_KfW, p_aux_KfW)
        G.Q_w_b = Addition(G.Q_w_b, b_) : G.Q_w_outg = Addition(G.Q_w_outg, outg) : G.Q_w_Solar = Addition(G.Q_w_Solar, sol)
        G.Q_f_BW = Addition(G.Q_f_BW, f_BW, f_BW_aux) : G.Q_w_f_BW = Addition(G.Q_w_f_BW, f_BW, f_BW_aux)
        G.Q_f_HW = Addition(G.Q_f_HW, f_HW, f_HW_aux) : G.Q_w_f_HW = Addition(G.Q_w_f_HW, f_HW, f_HW_aux)
        G.Q_p = Addition(G.Q_p, p, p_aux) : G.Q_w_p = Addition(G.Q_w_p, p, p_aux)
        G.Q_p_ohne_Abschlag = Addition(G.Q_p_ohne_Abschlag, p_ohne, p_aux_ohne) : G.Q_w_p_ohne_Abschlag = Addition(G.Q_w_p_ohne_Abschlag, p_ohne, p_aux_ohne)
        G.Q_p_KfW = Addition(G.Q_p_KfW, p_KfW, p_aux_KfW) : G.Q_w_p_KfW = Addition(G.Q_w_p_KfW, p_KfW, p_aux_KfW)
        ' The generator's carrier gets the heat, electricity (entry 10) the auxiliary energy.
        Traeger_Addieren(Traeger, f_BW, f_HW, p, Referenz)
        Traeger_Addieren(10, f_BW_aux, f_HW_aux, p_aux, Referenz)
    End Sub

    Private Sub Warmwasser_Jahr(ByRef S As VarWarmwasser)
        ' Recomputes the yearly values of all hot-water totals of the system.
        S.Q_w_b.Jahr = Jahressumme(S.Q_w_b) : S.Q_w_outg.Jahr = Jahressumme(S.Q_w_outg) : S.Q_w_solar.Jahr = Jahressumme(S.Q_w_solar)
        S.Q_w_f_BW.Jahr = Jahressumme(S.Q_w_f_BW) : S.Q_w_f_BW_aux.Jahr = Jahressumme(S.Q_w_f_BW_aux)
        S.Q_w_f_HW.Jahr = Jahressumme(S.Q_w_f_HW) : S.Q_w_f_HW_aux.Jahr = Jahressumme(S.Q_w_f_HW_aux)
        S.Q_w_p.Jahr = Jahressumme(S.Q_w_p) : S.Q_w_p_aux.Jahr = Jahressumme(S.Q_w_p_aux)
        S.Q_w_p_ohne_Abschlag.Jahr = Jahressumme(S.Q_w_p_ohne_Abschlag) : S.Q_w_p_aux_ohne_Abschlag.Jahr = Jahressumme(S.Q_w_p_aux_ohne_Abschlag)
        S.Q_w_p_KfW.Jahr = Jahressumme(S.Q_w_p_KfW) : S.Q_w_p_aux_KfW.Jahr = Jahressumme(S.Q_w_p_aux_KfW)
    End Sub

    Private Sub Heizung_Zuruecksetzen(ByRef S As VarHeizung)
        ' Clears the heat and auxiliary totals of the heating system.
        S.Q_h_b = Nullnummer(0) : S.Q_h_outg = Nullnummer(0) : S.Q_h_Solar = Nullnummer(0)
        S.Q_h_f_BW = Nullnummer(0) : S.Q_h_f_BW_aux = Nullnummer(0) : S.Q_h_f_HW = Nullnummer(0) : S.Q_h_f_HW_aux = Nullnummer(0)
        S.Q_h_p = Nullnummer(0) : S.Q_h_p_aux = Nullnummer(0) : S.Q_h_p_ohne_Abschlag = Nullnummer(0) : S.Q_h_p_aux_ohne_Abschlag = Nullnummer(0)
        S.Q_h_p_KfW = Nullnummer(0) : S.Q_h_p_aux_KfW = Nullnummer(0)
    End Sub

    Private Sub Heizung_Addieren(ByRef S As VarHeizung, ByRef G As VarNichtwohnbau_und_Wohnbau, ByVal E As VarHeizungErgebnisse, ByVal Multiplikator As Single, ByVal Multiplikator_KfW As Single, ByVal Traeger As Integer, ByVal Referenz As Boolean)
        ' Heating follows the hot-water pattern, except that the demand comes from the share
        ' fields of the results.
        Dim b_ As VarErgebnisse = Addition(E.Q_h_b_Anteil_Normal, E.Q_h_b_Anteil_WE)
        Dim outg As VarErgebnisse = Addition(E.Q_h_outg_mit_Solarabzug_Normal, E.Q_h_outg_mit_Solarabzug_WE)
        Dim sol As VarErgebnisse = Addition(E.Q_h_sol_Normal, E.Q_h_sol_WE)
        Dim f_BW As VarErgebnisse = Addition(E.Q_h_f_BW_Normal, E.Q_h_f_BW_WE)
        Dim f_BW_aux As VarErgebnisse = Addition(E.Q_h_f_BW_aux_Normal, E.Q_h_f_BW_aux_WE)
        Dim f_HW As VarErgebnisse = Addition(E.Q_h_f_HW_Normal, E.Q_h_f_HW_WE)
        Dim f_HW_aux As VarErgebnisse = Addition(E.Q_h_f_HW_aux_Normal, E.Q_h_f_HW_aux_WE)
        Dim p_ohne As VarErgebnisse = Addition(E.Q_h_p_Normal, E.Q_h_p_WE)
        Dim p_aux_ohne As VarErgebnisse = Addition(E.Q_h_p_aux_Normal, E.Q_h_p_aux_WE)
        Dim p As VarErgebnisse = Multiplikation(p_ohne, Multiplikator), p_aux As VarErgebnisse = Multiplikation(p_aux_ohne, Multiplikator)
        Dim p_KfW As VarErgebnisse = Multiplikation(p_ohne, Multiplikator_KfW), p_aux_KfW As VarErgebnisse = Multiplikation(p_aux_ohne, Multiplikator_KfW)
        S.Q_h_b = Addition(S.Q_h_b, b_) : S.Q_h_outg = Addition(S.Q_h_outg, outg) : S.Q_h_Solar = Addition(S.Q_h_Solar, sol)
        S.Q_h_f_BW = Addition(S.Q_h_f_BW, f_BW) : S.Q_h_f_BW_aux = Addition(S.Q_h_f_BW_aux, f_BW_aux)
        S.Q_h_f_HW = Addition(S.Q_h_f_HW, f_HW) : S.Q_h_f_HW_aux = Addition(S.Q_h_f_HW_aux, f_HW_aux)
        S.Q_h_p = Addition(S.Q_h_p, p) : S.Q_h_p_aux = Addition(S.Q_h_p_aux, p_aux)
        S.Q_h_p_ohne_Abschlag = Addition(S.Q_h_p_ohne_Abschlag, p_ohne) : S.Q_h_p_aux_ohne_Abschlag = Addition(S.Q_h_p_aux_ohne_Abschlag, p_aux_ohne)
        S.Q_h_p_KfW = Addition(S.Q_h_p_KfW, p_KfW) : S.Q_h_p_aux_KfW = Addition(S.Q_h_p_aux_KfW, p_aux_KfW)
        G.Q_h_b = Addition(G.Q_h_b, b_) : G.Q_h_outg = Addition(G.Q_h_outg, outg) : G.Q_h_Solar = Addition(G.Q_h_Solar, sol)
        G.Q_f_BW = Addition(G.Q_f_BW, f_BW, f_BW_aux) : G.Q_h_f_BW = Addition(G.Q_h_f_BW, f_BW, f_BW_aux)
        G.Q_f_HW = Addition(G.Q_f_HW, f_HW, f_HW_aux) : G.Q_h_f_HW = Addition(G.Q_h_f_HW, f_HW, f_HW_aux)
        G.Q_p = Addition(G.Q_p, p, p_aux) : G.Q_h_p = Addition(G.Q_h_p, p, p_aux)
        G.Q_p_ohne_Abschlag = Addition(G.Q_p_ohne_Abschlag, p_ohne, p_aux_ohne) : G.Q_h_p_ohne_Abschlag = Addition(G.Q_h_p_ohne_Abschlag, p_ohne, p_aux_ohne)
        G.Q_p_KfW = Addition(G.Q_p_KfW, p_KfW, p_aux_KfW) : G.Q_h_p_KfW = Addition(G.Q_h_p_KfW, p_KfW, p_aux_KfW)
        ' The carrier split is the same as for hot water: heat to the generator's carrier,
        ' auxiliary energy to entry 10.
        Traeger_Addieren(Traeger, f_BW, f_HW, p, Referenz)
        Traeger_Addieren(10, f_BW_aux, f_HW_aux, p_aux, Referenz)
    End Sub

    Private Sub Heizung_Jahr(ByRef S As VarHeizung)
        ' Recomputes the yearly values of all heating totals of the system.
        S.Q_h_b.Jahr = Jahressumme(S.Q_h_b) : S.Q_h_outg.Jahr = Jahressumme(S.Q_h_outg) : S.Q_h_Solar.Jahr = Jahressumme(S.Q_h_Solar)
        S.Q_h_f_BW.Jahr = Jahressumme(S.Q_h_f_BW) : S.Q_h_f_BW_aux.Jahr = Jahressumme(S.Q_h_f_BW_aux)
        S.Q_h_f_HW.Jahr = Jahressumme(S.Q_h_f_HW) : S.Q_h_f_HW_aux.Jahr = Jahressumme(S.Q_h_f_HW_aux)
        S.Q_h_p.Jahr = Jahressumme(S.Q_h_p) : S.Q_h_p_aux.Jahr = Jahressumme(S.Q_h_p_aux)
        S.Q_h_p_ohne_Abschlag.Jahr = Jahressumme(S.Q_h_p_ohne_Abschlag) : S.Q_h_p_aux_ohne_Abschlag.Jahr = Jahressumme(S.Q_h_p_aux_ohne_Abschlag)
        S.Q_h_p_KfW.Jahr = Jahressumme(S.Q_h_p_KfW) : S.Q_h_p_aux_KfW.Jahr = Jahressumme(S.Q_h_p_aux_KfW)
    End Sub

    ''' <summary>
    ''' The reference results of a system (fields ending in _Referenzgebaeude): Art 0 clears them,
    ''' Art 1 adds the totals of S, Art 2 forms the yearly sums.
    ''' </summary>
    Private Sub Beleuchtung_Referenz(ByRef Z As VarBeleuchtung, ByVal S As VarBeleuchtung, ByVal Art As Integer)
        ' Z is ByRef, so writes land in the system's array element; S is ByVal and only read. Art
        ' values other than 0, 1 and 2 change nothing. Art 1 reads S's own fields, which is why
        ' the temporary systems built for each zone are passed there.
        Select Case Art
            Case 0
                Z.Q_l_f_BW_Referenzgebaeude = Nullnummer(0)
                Z.Q_l_f_HW_Referenzgebaeude = Nullnummer(0)
                Z.Q_l_p_Referenzgebaeude = Nullnummer(0)
                Z.Q_l_p_Referenzgebaeude_ohne_Abschlag = Nullnummer(0)
                Z.Q_l_p_Referenzgebaeude_KfW = Nullnummer(0)
            Case 1
                Z.Q_l_f_BW_Referenzgebaeude = Addition(Z.Q_l_f_BW_Referenzgebaeude, S.Q_l_f_BW)
                Z.Q_l_f_HW_Referenzgebaeude = Addition(Z.Q_l_f_HW_Referenzgebaeude, S.Q_l_f_HW)
                Z.Q_l_p_Referenzgebaeude = Addition(Z.Q_l_p_Referenzgebaeude, S.Q_l_p)
                Z.Q_l_p_Referenzgebaeude_ohne_Abschlag = Addition(Z.Q_l_p_Referenzgebaeude_ohne_Abschlag, S.Q_l_p_ohne_Abschlag)
                Z.Q_l_p_Referenzgebaeude_KfW = Addition(Z.Q_l_p_Referenzgebaeude_KfW, S.Q_l_p_KfW)
            Case 2
                Z.Q_l_f_BW_Referenzgebaeude.Jahr = Jahressumme(Z.Q_l_f_BW_Referenzgebaeude)
                Z.Q_l_f_HW_Referenzgebaeude.Jahr = Jahressumme(Z.Q_l_f_HW_Referenzgebaeude)
                Z.Q_l_p_Referenzgebaeude.Jahr = Jahressumme(Z.Q_l_p_Referenzgebaeude)
                Z.Q_l_p_Referenzgebaeude_ohne_Abschlag.Jahr = Jahressumme(Z.Q_l_p_Referenzgebaeude_ohne_Abschlag)
                Z.Q_l_p_Referenzgebaeude_KfW.Jahr = Jahressumme(Z.Q_l_p_Referenzgebaeude_KfW)
        End Select
    End Sub

    ''' <summary>
    ''' The same three steps for cooling, covering only the five fields the cooling addition fills.
    ''' </summary>
    Private Sub Klima_Referenz(ByRef Z As VarKlima, ByVal S As VarKlima, ByVal Art As Integer)
        Select Case Art
            Case 0
                Z.Q_c_f_BW_Referenzgebaeude = Nullnummer(0)
                Z.Q_c_f_HW_Referenzgebaeude = Nullnummer(0)
                Z.Q_c_p_Referenzgebaeude = Nullnummer(0)
                Z.Q_c_p_Referenzgebaeude_ohne_Abschlag = Nullnummer(0)
                Z.Q_c_p_Referenzgebaeude_KfW = Nullnummer(0)
            Case 1
                Z.Q_c_f_BW_Referenzgebaeude = Addition(Z.Q_c_f_BW_Referenzgebaeude, S.Q_c_f_BW)
                Z.Q_c_f_HW_Referenzgebaeude = Addition(Z.Q_c_f_HW_Referenzgebaeude, S.Q_c_f_HW)
                Z.Q_c_p_Referenzgebaeude = Addition(Z.Q_c_p_Referenzgebaeude, S.Q_c_p)
                Z.Q_c_p_Referenzgebaeude_ohne_Abschlag = Addition(Z.Q_c_p_Referenzgebaeude_ohne_Abschlag, S.Q_c_p_ohne_Abschlag)
                Z.Q_c_p_Referenzgebaeude_KfW = Addition(Z.Q_c_p_Referenzgebaeude_KfW, S.Q_c_p_KfW)
            Case 2
                Z.Q_c_f_BW_Referenzgebaeude.Jahr = Jahressumme(Z.Q_c_f_BW_Referenzgebaeude)
                Z.Q_c_f_HW_Referenzgebaeude.Jahr = Jahressumme(Z.Q_c_f_HW_Referenzgebaeude)
                Z.Q_c_p_Referenzgebaeude.Jahr = Jahressumme(Z.Q_c_p_Referenzgebaeude)
                Z.Q_c_p_Referenzgebaeude_ohne_Abschlag.Jahr = Jahressumme(Z.Q_c_p_Referenzgebaeude_ohne_Abschlag)
                Z.Q_c_p_Referenzgebaeude_KfW.Jahr = Jahressumme(Z.Q_c_p_Referenzgebaeude_KfW)
        End Select
    End Sub

    ''' <summary>
    ''' The same three steps for the thirteen hot-water reference fields, each paired with the field
    ''' of the same name without _Referenzgebaeude in S.
    ''' </summary>
    Private Sub Warmwasser_Referenz(ByRef Z As VarWarmwasser, ByVal S As VarWarmwasser, ByVal Art As Integer)
        Select Case Art
            Case 0
                Z.Q_w_b_Referenzgebaeude = Nullnummer(0)
                Z.Q_w_outg_Referenzgebaeude = Nullnummer(0)
                Z.Q_w_solar_Referenzgebaeude = Nullnummer(0)
                Z.Q_w_f_BW_Referenzgebaeude = Nullnummer(0)
                Z.Q_w_f_BW_aux_Referenzgebaeude = Nullnummer(0)
                Z.Q_w_f_HW_Referenzgebaeude = Nullnummer(0)
                Z.Q_w_f_HW_aux_Referenzgebaeude = Nullnummer(0)
                Z.Q_w_p_Referenzgebaeude = Nullnummer(0)
                Z.Q_w_p_aux_Referenzgebaeude = Nullnummer(0)
                Z.Q_w_p_Referenzgebaeude_ohne_Abschlag = Nullnummer(0)
                Z.Q_w_p_aux_Referenzgebaeude_ohne_Abschlag = Nullnummer(0)
                Z.Q_w_p_Referenzgebaeude_KfW = Nullnummer(0)
                Z.Q_w_p_aux_Referenzgebaeude_KfW = Nullnummer(0)
            Case 1
                Z.Q_w_b_Referenzgebaeude = Addition(Z.Q_w_b_Referenzgebaeude, S.Q_w_b)
                Z.Q_w_outg_Referenzgebaeude = Addition(Z.Q_w_outg_Referenzgebaeude, S.Q_w_outg)
                Z.Q_w_solar_Referenzgebaeude = Addition(Z.Q_w_solar_Referenzgebaeude, S.Q_w_solar)
                Z.Q_w_f_BW_Referenzgebaeude = Addition(Z.Q_w_f_BW_Referenzgebaeude, S.Q_w_f_BW)
                Z.Q_w_f_BW_aux_Referenzgebaeude = Addition(Z.Q_w_f_BW_aux_Referenzgebaeude, S.Q_w_f_BW_aux)
                Z.Q_w_f_HW_Referenzgebaeude = Addition(Z.Q_w_f_HW_Referenzgebaeude, S.Q_w_f_HW)
                Z.Q_w_f_HW_aux_Referenzgebaeude = Addition(Z.Q_w_f_HW_aux_Referenzgebaeude, S.Q_w_f_HW_aux)
                Z.Q_w_p_Referenzgebaeude = Addition(Z.Q_w_p_Referenzgebaeude, S.Q_w_p)
                Z.Q_w_p_aux_Referenzgebaeude = Addition(Z.Q_w_p_aux_Referenzgebaeude, S.Q_w_p_aux)
                Z.Q_w_p_Referenzgebaeude_ohne_Abschlag = Addition(Z.Q_w_p_Referenzgebaeude_ohne_Abschlag, S.Q_w_p_ohne_Abschlag)
                Z.Q_w_p_aux_Referenzgebaeude_ohne_Abschlag = Addition(Z.Q_w_p_aux_Referenzgebaeude_ohne_Abschlag, S.Q_w_p_aux_ohne_Abschlag)
                Z.Q_w_p_Referenzgebaeude_KfW = Addition(Z.Q_w_p_Referenzgebaeude_KfW, S.Q_w_p_KfW)
                Z.Q_w_p_aux_Referenzgebaeude_KfW = Addition(Z.Q_w_p_aux_Referenzgebaeude_KfW, S.Q_w_p_aux_KfW)
            Case 2
                Z.Q_w_b_Referenzgebaeude.Jahr = Jahressumme(Z.Q_w_b_Referenzgebaeude)
                Z.Q_w_outg_Referenzgebaeude.Jahr = Jahressumme(Z.Q_w_outg_Referenzgebaeude)
                Z.Q_w_solar_Referenzgebaeude.Jahr = Jahressumme(Z.Q_w_solar_Referenzgebaeude)
                Z.Q_w_f_BW_Referenzgebaeude.Jahr = Jahressumme(Z.Q_w_f_BW_Referenzgebaeude)
                Z.Q_w_f_BW_aux_Referenzgebaeude.Jahr = Jahressumme(Z.Q_w_f_BW_aux_Referenzgebaeude)
                Z.Q_w_f_HW_Referenzgebaeude.Jahr = Jahressumme(Z.Q_w_f_HW_Referenzgebaeude)
                Z.Q_w_f_HW_aux_Referenzgebaeude.Jahr = Jahressumme(Z.Q_w_f_HW_aux_Referenzgebaeude)
                Z.Q_w_p_Referenzgebaeude.Jahr = Jahressumme(Z.Q_w_p_Referenzgebaeude)
                Z.Q_w_p_aux_Referenzgebaeude.Jahr = Jahressumme(Z.Q_w_p_aux_Referenzgebaeude)
                Z.Q_w_p_Referenzgebaeude_ohne_Abschlag.Jahr = Jahressumme(Z.Q_w_p_Referenzgebaeude_ohne_Abschlag)
                Z.Q_w_p_aux_Referenzgebaeude_ohne_Abschlag.Jahr = Jahressumme(Z.Q_w_p_aux_Referenzgebaeude_ohne_Abschlag)
                Z.Q_w_p_Referenzgebaeude_KfW.Jahr = Jahressumme(Z.Q_w_p_Referenzgebaeude_KfW)
                Z.Q_w_p_aux_Referenzgebaeude_KfW.Jahr = Jahressumme(Z.Q_w_p_aux_Referenzgebaeude_KfW)
        End Select
    End Sub

    ''' <summary>
    ''' The same three steps for the thirteen heating reference fields, each paired with the
    ''' matching field of S.
    ''' </summary>
    Private Sub Heizung_Referenz(ByRef Z As VarHeizung, ByVal S As VarHeizung, ByVal Art As Integer)
        Select Case Art
            Case 0
                Z.Q_h_b_Referenzgebaeude = Nullnummer(0)
                Z.Q_h_outg_Referenzgebaeude = Nullnummer(0)
                Z.Q_h_Solar_Referenzgebaeude = Nullnummer(0)
                Z.Q_h_f_BW_Referenzgebaeude = Nullnummer(0)
                Z.Q_h_f_BW_aux_Referenzgebaeude = Nullnummer(0)
                Z.Q_h_f_HW_Referenzgebaeude = Nullnummer(0)
                Z.Q_h_f_HW_aux_Referenzgebaeude = Nullnummer(0)
                Z.Q_h_p_Referenzgebaeude = Nullnummer(0)
                Z.Q_h_p_aux_Referenzgebaeude = Nullnummer(0)
                Z.Q_h_p_Referenzgebaeude_ohne_Abschlag = Nullnummer(0)
                Z.Q_h_p_aux_Referenzgebaeude_ohne_Abschlag = Nullnummer(0)
                Z.Q_h_p_Referenzgebaeude_KfW = Nullnummer(0)
                Z.Q_h_p_aux_Referenzgebaeude_KfW = Nullnummer(0)
            Case 1
                Z.Q_h_b_Referenzgebaeude = Addition(Z.Q_h_b_Referenzgebaeude, S.Q_h_b)
                Z.Q_h_outg_Referenzgebaeude = Addition(Z.Q_h_outg_Referenzgebaeude, S.Q_h_outg)
                Z.Q_h_Solar_Referenzgebaeude = Addition(Z.Q_h_Solar_Referenzgebaeude, S.Q_h_Solar)
                Z.Q_h_f_BW_Referenzgebaeude = Addition(Z.Q_h_f_BW_Referenzgebaeude, S.Q_h_f_BW)
                Z.Q_h_f_BW_aux_Referenzgebaeude = Addition(Z.Q_h_f_BW_aux_Referenzgebaeude, S.Q_h_f_BW_aux)
                Z.Q_h_f_HW_Referenzgebaeude = Addition(Z.Q_h_f_HW_Referenzgebaeude, S.Q_h_f_HW)
                Z.Q_h_f_HW_aux_Referenzgebaeude = Addition(Z.Q_h_f_HW_aux_Referenzgebaeude, S.Q_h_f_HW_aux)
                Z.Q_h_p_Referenzgebaeude = Addition(Z.Q_h_p_Referenzgebaeude, S.Q_h_p)
                Z.Q_h_p_aux_Referenzgebaeude = Addition(Z.Q_h_p_aux_Referenzgebaeude, S.Q_h_p_aux)
                Z.Q_h_p_Referenzgebaeude_ohne_Abschlag = Addition(Z.Q_h_p_Referenzgebaeude_ohne_Abschlag, S.Q_h_p_ohne_Abschlag)
                Z.Q_h_p_aux_Referenzgebaeude_ohne_Abschlag = Addition(Z.Q_h_p_aux_Referenzgebaeude_ohne_Abschlag, S.Q_h_p_aux_ohne_Abschlag)
                Z.Q_h_p_Referenzgebaeude_KfW = Addition(Z.Q_h_p_Referenzgebaeude_KfW, S.Q_h_p_KfW)
                Z.Q_h_p_aux_Referenzgebaeude_KfW = Addition(Z.Q_h_p_aux_Referenzgebaeude_KfW, S.Q_h_p_aux_KfW)
            Case 2
                Z.Q_h_b_Referenzgebaeude.Jahr = Jahressumme(Z.Q_h_b_Referenzgebaeude)
                Z.Q_h_outg_Referenzgebaeude.Jahr = Jahressumme(Z.Q_h_outg_Referenzgebaeude)
                Z.Q_h_Solar_Referenzgebaeude.Jahr = Jahressumme(Z.Q_h_Solar_Referenzgebaeude)
                Z.Q_h_f_BW_Referenzgebaeude.Jahr = Jahressumme(Z.Q_h_f_BW_Referenzgebaeude)
                Z.Q_h_f_BW_aux_Referenzgebaeude.Jahr = Jahressumme(Z.Q_h_f_BW_aux_Referenzgebaeude)
                Z.Q_h_f_HW_Referenzgebaeude.Jahr = Jahressumme(Z.Q_h_f_HW_Referenzgebaeude)
                Z.Q_h_f_HW_aux_Referenzgebaeude.Jahr = Jahressumme(Z.Q_h_f_HW_aux_Referenzgebaeude)
                Z.Q_h_p_Referenzgebaeude.Jahr = Jahressumme(Z.Q_h_p_Referenzgebaeude)
                Z.Q_h_p_aux_Referenzgebaeude.Jahr = Jahressumme(Z.Q_h_p_aux_Referenzgebaeude)
                Z.Q_h_p_Referenzgebaeude_ohne_Abschlag.Jahr = Jahressumme(Z.Q_h_p_Referenzgebaeude_ohne_Abschlag)
                Z.Q_h_p_aux_Referenzgebaeude_ohne_Abschlag.Jahr = Jahressumme(Z.Q_h_p_aux_Referenzgebaeude_ohne_Abschlag)
                Z.Q_h_p_Referenzgebaeude_KfW.Jahr = Jahressumme(Z.Q_h_p_Referenzgebaeude_KfW)
                Z.Q_h_p_aux_Referenzgebaeude_KfW.Jahr = Jahressumme(Z.Q_h_p_aux_Referenzgebaeude_KfW)
        End Select
    End Sub

#End Region

End Module
