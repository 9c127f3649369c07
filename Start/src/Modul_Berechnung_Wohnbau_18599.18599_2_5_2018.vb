' Runs the DIN V 18599:2018 residential calculation for the actual building, for its reference
' building, and for the part-5 step, using calculation classes from DLL_18599 that are filled from
' module-level globals. Both main routines assign usage profiles and systems to a zone. They then
' sort the zone's envelope components into three zero-based lists (general, ground slab, windows)
' and repeat a two-stage Berechnung followed by the part calculations until the yearly energy
' total settles. The zone state moves through the globals VB_Wohnbau_18599 and
' VB_Wohnbau_18599_Referenzgebaeude: it is handed to the class, read back after each pass and then
' used by the follow-up routines, so those routines depend on the globals being updated first.
' Berechnen_WB_18599_5_2018 is one of those follow-ups and writes its heating results back into
' shared result arrays.
Imports DLL_18599

Partial Module Modul_Berechnung_Wohnbau_18599
#Region "DIN V 18599:2018-01_Wohnbau"

    ' Gesetzesvorgabe 2020: DIN V 18599:2018-01
    Public Sub Berechnen_WB_18599_2_2018()

        ' Anz_Iter is both the pass counter and the index into Vari_Jahresenergiebedarf further
        ' down.
        Dim Anz_Iter As Single

        ' Zuweisung der Nutzungsprofile, VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr ist hier eigentlich die Gebäudetypen Nr die auch bei 18599 dasselbe ist, daher über den Namen Nutzungsprofil_Normal_Nr gemacht
        VB_Wohnbau_18599.Nutzungsprofil_Normal = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
        ' The WE profile comes from the same table entry as the normal profile, so both start out
        ' identical for the actual building.
        VB_Wohnbau_18599.Nutzungsprofil_WE = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
        VB_Wohnbau_18599.Nutzungsprofil_Warmwasser = VB_RichtwerteWW_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr) 'Warmwassertabelle ist in der Reihenfolge wie die Gebäudetypen Nr

        ' Zuweisung der Heizungs- und Warmwassernutzung, Lüftung und Klimaanlage
        VB_Wohnbau_18599.Heizung(0) = VB_Heizung(VB_Wohnbau_18599.Heizung_Nr(0))
        ' Only index 0 of Heizung and Warmwasser is filled, and the systems are chosen by the
        ' numbers stored in the zone itself, not by the building type as in the reference
        ' building; these numbers must be valid indices of the global tables.
        VB_Wohnbau_18599.Warmwasser(0) = VB_Warmwasser(VB_Wohnbau_18599.Warmwasser_Nr(0))
        VB_Wohnbau_18599.Wohnungslueftung = VB_Wohnungslueftung(VB_Wohnbau_18599.Wohnungslueftung_Nr)
        VB_Wohnbau_18599.Klima = VB_Klima(VB_Wohnbau_18599.Klima_Nr)

        ' A new calculation object is created on every call, so nothing carries over from an
        ' earlier run except what sits in the globals handed in below.
        Dim Class_18599 As New DLL_18599.Class_18599_2_2018
        Class_18599.Konstante = VB_Konstante

        With Class_18599
            .Clear()
            ' Law and calculation occasion are passed through unchanged; the reference routine
            ' passes the same two values.
            .DLL_Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            .DLL_Anlass = VB_Allgemein.Wohnbau.Anlass_der_Berechnung
            ' The whole residential building is handled as zone 0.
            .DLL_Nummer_der_Zone = 0

            .DLL_Wohnbau = True
            .DLL_Zone = VB_Wohnbau_18599

            ' Übertragung der Bauteilinformationen aus der Gebäudeübersicht in die Berechnungsklasse
            Dim BT_Zaehler As Single = 0, BT_Zaehler_Sohle As Single = 0, BT_Zaehler_Fenster As Single = 0

            ' Source arrays are one-based (loops start at 1), while the target lists are
            ' zero-based through BT_Zaehler. Only components with Zone_Bauteillage 1 or 3 and a
            ' non-zero area are kept, so walls 1 to 4 with wall 2 at area 0 end up in
            ' DLL_Bauteil(0) to DLL_Bauteil(2). Walls, ceilings, roofs, Abseite and cellar parts
            ' of use 1 to 4 all share this one list, in that order.
            For x As Single = 1 To VB_Anzahl_BT_Wand
                If VB_BT_Wand(x).Zone_Bauteillage = 1 Or VB_BT_Wand(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(x).Flaeche <> 0 Then
                        .DLL_Bauteil(BT_Zaehler) = VB_BT_Wand(x)
                        BT_Zaehler += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Decke
                If VB_BT_Decke(x).Zone_Bauteillage = 1 Or VB_BT_Decke(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(x).Flaeche <> 0 Then
                        .DLL_Bauteil(BT_Zaehler) = VB_BT_Decke(x)
                        BT_Zaehler += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(x).Zone_Bauteillage = 1 Or VB_BT_Dach(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(x).Flaeche <> 0 Then
                        .DLL_Bauteil(BT_Zaehler) = VB_BT_Dach(x)
                        BT_Zaehler += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(x).Zone_Bauteillage = 1 Or VB_BT_Abseite(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(x).Flaeche <> 0 Then
                        .DLL_Bauteil(BT_Zaehler) = VB_BT_Abseite(x)
                        BT_Zaehler += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(x).Zone_Bauteillage = 1 Or VB_BT_Keller(x).Zone_Bauteillage = 3 Then
                    ' Nutzungsart 0 puts the cellar element into the ground slab list ahead of the
                    ' Sohle components added later; values 1 to 4 go to the general list, and any
                    ' other value drops the element.
                    Select Case VB_BT_Keller(x).Nutzungsart
                        Case 0
                            If VB_BT_Keller(x).Flaeche <> 0 Then
                                .DLL_Bauteil_Sohle(BT_Zaehler_Sohle) = VB_BT_Keller(x)
                                BT_Zaehler_Sohle += 1
                            End If
                        Case 1, 2, 3, 4
                            If VB_BT_Keller(x).Flaeche <> 0 Then
                                .DLL_Bauteil(BT_Zaehler) = VB_BT_Keller(x)
                                BT_Zaehler += 1
                            End If
                    End Select
                End If
            Next x

            ' Windows and roof windows share BT_Zaehler_Fenster, so roof windows follow directly
            ' after the last window that was kept.
            For x As Single = 1 To VB_Anzahl_BT_Fenster
                If VB_BT_Fenster(x).Zone_Bauteillage = 1 Or VB_BT_Fenster(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(x).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(BT_Zaehler_Fenster) = VB_BT_Fenster(x)
                        BT_Zaehler_Fenster += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(x).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(x).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(BT_Zaehler_Fenster) = VB_BT_Dachfenster(x)
                        BT_Zaehler_Fenster += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Sohle
                If VB_BT_Sohle(x).Zone_Bauteillage = 1 Or VB_BT_Sohle(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(x).Flaeche <> 0 Then
                        .DLL_Bauteil_Sohle(BT_Zaehler_Sohle) = VB_BT_Sohle(x)
                        BT_Zaehler_Sohle += 1
                    End If
                End If
            Next x

            ' Durchführung der Iterationsschleife zur Bestimmung der Wärmeübertragung über beheizte und unbeheizte aneinanderliegende Zonen
            VB_Wohnbau_18599 = .DLL_Zone

            ' The zone is read back once after the component assignment, then handed to the class
            ' at the start of each pass and read back after it. The array has indices 0 to
            ' VB_Anzahl_Iteration + 1, enough for every pass of the loop; index 0 stays unused.
            Dim Vari_Jahresenergiebedarf(VB_Anzahl_Iteration + 1) As Single
            Dim Vari_Abweichung As Single
            For Anz_Iter = 1 To (VB_Anzahl_Iteration + 1)
                .DLL_Anzahl_Durchlauf = Anz_Iter ' In der Berechnungsroutine ist als Default eh eine 1 gesetzt
                .DLL_Zone = VB_Wohnbau_18599
                ' Each pass computes twice: first with DLL_Vorbemessung True, then a regular run
                ' whose zone result is the one kept.
                .DLL_Vorbemessung = True
                .Berechnung()
                .DLL_Vorbemessung = False

                .Berechnung()
                ' The zone has to be copied back before the follow-up routines, because they read
                ' VB_Wohnbau_18599 and not the class.
                VB_Wohnbau_18599 = .DLL_Zone

                ' These routines run in a fixed order and share state through globals. For
                ' example, Berechnen_WB_18599_5_2018 reads VB_Wohnbau_18599 and
                ' VB_Zonen_Ergebnisse_Warmwasser(1, 0), so the zone copied back above and whatever
                ' ran before it decide its inputs.
                Berechnen_WB_18599_8_2018()
                Berechnen_WB_18599_5_2018()
                Berechnen_WB_18599_6_2018()
                Berechnen_WB_18599_Ungeregelte_Waermeeintraege()
                Berechnen_WB_18599_Zwischenergebnisse()

                'Iterations Routine VB_Allgemein.Anzahl_Iteration ist global deklariert und auch in der Berechnungsroutine des Moduls Wohnbau enthalten
                VB_Allgemein.Anzahl_Iteration = 0
                ' The yearly values of hot water, heating and ventilation, each with its auxiliary
                ' part, are summed as left by the routines just called; this total is the measure
                ' for convergence.
                Vari_Jahresenergiebedarf(Anz_Iter) = VB_Warmwasser_Wohnbau_18599.Q_w_p.Jahr + VB_Warmwasser_Wohnbau_18599.Q_w_p_aux.Jahr + VB_Heizung_Wohnbau_18599.Q_h_p.Jahr + VB_Heizung_Wohnbau_18599.Q_h_p_aux.Jahr + VB_Wohnungslueftung_Wohnbau_18599.Q_v_p.Jahr + VB_Wohnungslueftung_Wohnbau_18599.Q_v_p_aux.Jahr
                ' The first five passes always run; from the sixth on, the relative change to the
                ' previous pass is checked. Example: 10000 then 10080 gives 0.008, within ±0.01,
                ' so the loop ends; 10000 then 10150 gives 0.015, so another pass follows. Without
                ' convergence the loop stops after VB_Anzahl_Iteration + 1 passes, and if that is
                ' 5 or less no check happens at all.
                If Anz_Iter > 5 Then
                    Vari_Abweichung = (Vari_Jahresenergiebedarf(Anz_Iter) / Vari_Jahresenergiebedarf(Anz_Iter - 1)) - 1
                    ' Anzahl_Iteration is reset to 0 at the start of every pass and set only here,
                    ' so after the loop it is 0 if no check took place, and otherwise the number
                    ' of the last checked pass.
                    VB_Allgemein.Anzahl_Iteration = Anz_Iter
                    VB_Allgemein.Abweichung = Vari_Abweichung
                    ' The deviation is relative, so ±0.01 means a 1 % change between consecutive
                    ' passes. Ende_Iterieren leaves the loop and the With block, while
                    ' Weiter_Iterieren simply continues with the next pass.
                    If Vari_Abweichung > 0.01 Or Vari_Abweichung < -0.01 Then
                        GoTo Weiter_Iterieren
                    Else
                        GoTo Ende_Iterieren
                    End If
                End If
Weiter_Iterieren:

            Next Anz_Iter


Ende_Iterieren:
        End With
    End Sub


    ''' <summary>
    ''' Follows the same flow as Berechnen_WB_18599_2_2018 but for the reference zone
    ''' VB_Wohnbau_18599_Referenzgebaeude, using the _Referenzgebaeude variants of the part
    ''' calculations. All profile and system tables are indexed with the actual building's
    ''' Nutzungsprofil_Normal_Nr, so that number must already be set in VB_Wohnbau_18599.
    ''' </summary>
    Public Sub Berechnen_WB_18599_2_2018_Referenzgebaeude()

        Dim Anz_Iter As Single

        Dim Class_18599 As New DLL_18599.Class_18599_2_2018
        Class_18599.Konstante = VB_Konstante

        With Class_18599
            .Clear()
            .DLL_Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            .DLL_Anlass = VB_Allgemein.Wohnbau.Anlass_der_Berechnung
            .DLL_Nummer_der_Zone = 0 ' zwingend vorgegeben steht bei der Bearbeitung 0 fest

            .DLL_Wohnbau = True
            ' DLL_Referenzgebaeude is set here and not in the actual-building routine.
            .DLL_Referenzgebaeude = True

            ' Zuweisung der Nutzungsprofile
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsprofil_Normal = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsprofil_WE = VB_Nutzungsprofil_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            VB_Wohnbau_18599_Referenzgebaeude.Nutzungsprofil_Warmwasser = VB_RichtwerteWW_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)

            ' Zuweisung der Heizungs- und Warmwassernutzung und Lüftung
            VB_Wohnbau_18599_Referenzgebaeude.Heizung(0) = VB_Heizung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            VB_Wohnbau_18599_Referenzgebaeude.Warmwasser(0) = VB_Warmwasser_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            VB_Wohnbau_18599_Referenzgebaeude.Wohnungslueftung = VB_Wohnungslueftung_Nutzung_Wohnbau_18599(VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr)
            ' The ventilation number is fixed to 1 for every building type.
            VB_Wohnbau_18599_Referenzgebaeude.Wohnungslueftung_Nr = 1
            ' Building type 0 gets 2 and type 1 gets 1; other types keep the value already stored
            ' in the reference zone.
            Select Case VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
                Case 0
                    VB_Wohnbau_18599_Referenzgebaeude.Nachtabschaltung_Nutzungstage = 2
                Case 1
                    VB_Wohnbau_18599_Referenzgebaeude.Nachtabschaltung_Nutzungstage = 1
            End Select



            ' Air change values depend on Energiegesetz: 8 sets 0.55, while 10 and 12 set 0.5 and
            ' also set Aussenluftdurchlaesse_vorhanden to 0. Value 14 only shows a message and the
            ' calculation continues with the values the zone already holds, as it does for any
            ' other value.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 8
                    VB_Wohnbau_18599_Referenzgebaeude.Mindestaussenluftwechsel_Referenzgebaeude = 0.55
                    VB_Wohnbau_18599_Referenzgebaeude.Anlagenluftwechsel_Referenzgebaeude = 0.4
                    VB_Wohnbau_18599_Referenzgebaeude.Nutzungsbedingter_Mindestaußenluftwechsel = 0
                    VB_Wohnbau_18599_Referenzgebaeude.Gebaeudeautomation = 0
                Case 10, 12
                    VB_Wohnbau_18599_Referenzgebaeude.Mindestaussenluftwechsel_Referenzgebaeude = 0.5
                    VB_Wohnbau_18599_Referenzgebaeude.Anlagenluftwechsel_Referenzgebaeude = 0.4
                    VB_Wohnbau_18599_Referenzgebaeude.Nutzungsbedingter_Mindestaußenluftwechsel = 0
                    VB_Wohnbau_18599_Referenzgebaeude.Aussenluftdurchlaesse_vorhanden = 0
                    VB_Wohnbau_18599_Referenzgebaeude.Gebaeudeautomation = 0
                Case 14
                    MsgBox("Falsche DIN V 18599")

            End Select

            ' The zone is handed over only after the reference settings above are written, so the
            ' class receives them.
            .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude

            ' Übertragung der Bauteilinformationen aus der Gebäudeübersicht in die Berechnungsklasse
            Dim BT_Zaehler As Single = 0, BT_Zaehler_Sohle As Single = 0, BT_Zaehler_Fenster As Single = 0

            For x As Single = 1 To VB_Anzahl_BT_Wand
                If VB_BT_Wand(x).Zone_Bauteillage = 1 Or VB_BT_Wand(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Wand(x).Flaeche <> 0 Then
                        .DLL_Bauteil(BT_Zaehler) = VB_BT_Wand(x)
                        BT_Zaehler += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Decke
                If VB_BT_Decke(x).Zone_Bauteillage = 1 Or VB_BT_Decke(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Decke(x).Flaeche <> 0 Then
                        .DLL_Bauteil(BT_Zaehler) = VB_BT_Decke(x)
                        BT_Zaehler += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Dach
                If VB_BT_Dach(x).Zone_Bauteillage = 1 Or VB_BT_Dach(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Dach(x).Flaeche <> 0 Then
                        .DLL_Bauteil(BT_Zaehler) = VB_BT_Dach(x)
                        BT_Zaehler += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Abseite
                If VB_BT_Abseite(x).Zone_Bauteillage = 1 Or VB_BT_Abseite(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Abseite(x).Flaeche <> 0 Then
                        .DLL_Bauteil(BT_Zaehler) = VB_BT_Abseite(x)
                        BT_Zaehler += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Keller
                If VB_BT_Keller(x).Zone_Bauteillage = 1 Or VB_BT_Keller(x).Zone_Bauteillage = 3 Then
                    Select Case VB_BT_Keller(x).Nutzungsart
                        Case 0
                            If VB_BT_Keller(x).Flaeche <> 0 Then
                                .DLL_Bauteil_Sohle(BT_Zaehler_Sohle) = VB_BT_Keller(x)
                                BT_Zaehler_Sohle += 1
                            End If
                        Case 1, 2, 3, 4
                            If VB_BT_Keller(x).Flaeche <> 0 Then
                                .DLL_Bauteil(BT_Zaehler) = VB_BT_Keller(x)
                                BT_Zaehler += 1
                            End If
                    End Select
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Fenster
                If VB_BT_Fenster(x).Zone_Bauteillage = 1 Or VB_BT_Fenster(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Fenster(x).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(BT_Zaehler_Fenster) = VB_BT_Fenster(x)
                        BT_Zaehler_Fenster += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Dachfenster
                If VB_BT_Dachfenster(x).Zone_Bauteillage = 1 Or VB_BT_Dachfenster(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Dachfenster(x).Flaeche <> 0 Then
                        .DLL_Bauteil_Fenster(BT_Zaehler_Fenster) = VB_BT_Dachfenster(x)
                        BT_Zaehler_Fenster += 1
                    End If
                End If
            Next x

            For x As Single = 1 To VB_Anzahl_BT_Sohle
                If VB_BT_Sohle(x).Zone_Bauteillage = 1 Or VB_BT_Sohle(x).Zone_Bauteillage = 3 Then
                    If VB_BT_Sohle(x).Flaeche <> 0 Then
                        .DLL_Bauteil_Sohle(BT_Zaehler_Sohle) = VB_BT_Sohle(x)
                        BT_Zaehler_Sohle += 1
                    End If
                End If
            Next x

            ' Durchführung der Iterationsschleife zur Bestimmung der Wärmeübertragung über beheizte und unbeheizte aneinanderliegende Zonen
            VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

            Dim Vari_Jahresenergiebedarf(VB_Anzahl_Iteration + 1) As Single
            Dim Vari_Abweichung As Single
            For Anz_Iter = 1 To (VB_Anzahl_Iteration + 1)
                .DLL_Anzahl_Durchlauf = Anz_Iter ' In der Berechnungsroutine ist als Default eh eine 1 gesetzt
                .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude
                .DLL_Vorbemessung = True
                .Berechnung()

                .DLL_Vorbemessung = False
                .Berechnung()
                VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

                Berechnen_WB_18599_8_2018_Referenzgebaeude()
                Berechnen_WB_18599_5_2018_Referenzgebaeude()
                Berechnen_WB_18599_6_2018_Referenzgebaeude()
                Berechnen_WB_18599_Ungeregelte_Waermeeintraege_Referenzgebaeude()
                Berechnen_WB_18599_Zwischenergebnisse_Referenzgebaeude()

                ' Unlike the actual-building routine, the total is stored only from the sixth pass
                ' on, and VB_Allgemein.Anzahl_Iteration and Abweichung are not updated here.
                If Anz_Iter > 5 Then
                    Vari_Jahresenergiebedarf(Anz_Iter) = VB_Warmwasser_Wohnbau_18599_Referenzgebaeude.Q_w_p.Jahr + VB_Warmwasser_Wohnbau_18599_Referenzgebaeude.Q_w_p_aux.Jahr + VB_Heizung_Wohnbau_18599_Referenzgebaeude.Q_h_p.Jahr + VB_Heizung_Wohnbau_18599_Referenzgebaeude.Q_h_p_aux.Jahr + VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude.Q_v_p.Jahr + VB_Wohnungslueftung_Wohnbau_18599_Referenzgebaeude.Q_v_p_aux.Jahr
                    Vari_Abweichung = (Vari_Jahresenergiebedarf(Anz_Iter) / Vari_Jahresenergiebedarf(Anz_Iter - 1)) - 1
                    If Vari_Abweichung > 0.01 Or Vari_Abweichung < -0.01 Then
                        GoTo Weiter_Iterieren
                    Else
                        GoTo Ende_Iterieren
                    End If
                End If
Weiter_Iterieren:

            Next Anz_Iter


Ende_Iterieren:
        End With
    End Sub


    ''' <summary>
    ''' Runs the part-5 calculation for the single-zone residential model. Its inputs come from
    ''' VB_Wohnbau_18599 and from the hot water entry VB_Zonen_Ergebnisse_Warmwasser(1, 0), and it
    ''' computes once for normal and once for WE usage.
    ''' </summary>
    Public Sub Berechnen_WB_18599_5_2018()

        Dim Class_18599_5 As New DLL_18599.Class_18599_5_2018
        Class_18599_5.Konstante = VB_Konstante

        With Class_18599_5
            .Clear()
            .DLL_Wohnbau = True
            .DLL_Ein_Zonen_Modell = True

            ' The occasion comes from VB_Allgemein.Wohnbau_18599 here, whereas
            ' Berechnen_WB_18599_2_2018 takes it from VB_Allgemein.Wohnbau.
            .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung

            ' The inside temperatures for both usage variants are taken from the zone as it stands
            ' at call time, so they reflect the latest copy-back of VB_Wohnbau_18599.
            .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
            .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_WE
            .DLL_Q_w_b = VB_Zonen_Ergebnisse_Warmwasser(1, 0).q_w_b
            ' Only index 0 of the per-system arrays is filled, matching the single heating and hot
            ' water system at index 0 of the zone.
            .DLL_t_w_100_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
            .DLL_t_w_100_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE
            .DLL_Q_h_sol_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_Normal
            .DLL_Q_h_sol_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_WE
            .DLL_Q_h_sol_aux_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_Normal
            .DLL_Q_h_sol_aux_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_WE
            .DLL_t_w_gen_op_sng_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_Normal
            .DLL_t_w_gen_op_combi_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_Normal
            .DLL_t_w_gen_op_sng_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_WE
            .DLL_t_w_gen_op_combi_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_WE
            .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
            .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr
            .DLL_Zone = VB_Wohnbau_18599

            ' Both variants run on the same object, Normal before WE; the outputs below are read
            ' only after both have run.
            .Berechnung(Class_18599_5_2018.VarNutzung.Normal)
            .Berechnung(Class_18599_5_2018.VarNutzung.WE)

            ' Results go to entry (1, 0) of the shared arrays, the same entry the hot water inputs
            ' came from. The updated zone replaces VB_Wohnbau_18599 for the routines called after
            ' this one.
            VB_Zonen_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)
            VB_Zonen_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse
            VB_Wohnbau_18599 = .DLL_Zone
        End With
    End Sub


#End Region
End Module
