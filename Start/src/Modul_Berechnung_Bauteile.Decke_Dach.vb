' Builds building-wide totals for the Decke and Dach components in VB_Allgemein.BauteilErgebnisse,
' and runs each roof record through a calculation class from DLL_18599 or DLL_4108. The three Dach
' calculation routines follow the same pattern: copy build-up values into the record, set library
' inputs, hand the record to the class, call Berechnung and write the record back into VB_BT_Dach.
' The Summen routines then reset their totals and add up every named, active record. The
' U_Wert_Durchschnitt routines divide by the Flaeche total, so the matching Summen routine must
' run first. Every routine catches exceptions and shows them in a message box instead of passing
' them on.
Imports System.Math

Partial Module Modul_Berechnung_Bauteile
    ''' <summary>
    ''' Zeroes all Decke totals, then walks VB_BT_Decke from index 1 to VB_Anzahl_BT_Decke and adds
    ''' each qualifying record's values. It reads the per-record results (UA, FXUA, UWB, and so on)
    ''' as they are, so they must already be calculated. With a count of zero the loop does not run
    ''' and every total stays 0.
    ''' </summary>
    Public Sub Bauteil_Decke_Summen_Berechnen()
        Try
            'Alle Ergebnisse auf '0' zurücksetzen
            VB_Allgemein.BauteilErgebnisse.Decke.Flaeche = 0
            VB_Allgemein.BauteilErgebnisse.Decke.UA = 0
            VB_Allgemein.BauteilErgebnisse.Decke.FXUA = 0
            VB_Allgemein.BauteilErgebnisse.Decke.FXUA_UWB = 0
            VB_Allgemein.BauteilErgebnisse.Decke.UWB = 0

            VB_Allgemein.BauteilErgebnisse.Decke.Umfassungsflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Decke.Aussenwandflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Decke.UA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Decke.FXUA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Decke.FXUA_UWB_Aussenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.Decke.Flaeche_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Decke.UA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Decke.FXUA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Decke.FXUA_UWB_Innenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA = 0
            VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_UWB = 0
            VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.UWB = 0
            VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_UWB_Aussenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.Decke.FXUA_UWB_HT_EnEV = 0
            VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_UWB_HT_EnEV = 0

            ' The loop counter is a Single that is used as an array index, so the list is read
            ' from index 1 upwards and index 0 is never included.
            Dim Zaehler As Single
            For Zaehler = 1 To VB_Anzahl_BT_Decke
                With VB_BT_Decke(Zaehler)
                    'Bauteil muss die Bezeichnung haben und aktiv sein
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        ' Net area is gross area minus the deducted area. For example, Flaeche 50
                        ' and Abzugsflaeche 8 add 42. Bauteil_Decke_U_Wert_Durchschnitt_Berechnen
                        ' later divides by this total.
                        VB_Allgemein.BauteilErgebnisse.Decke.Flaeche += (.Flaeche - .Abzugsflaeche)
                        VB_Allgemein.BauteilErgebnisse.Decke.UA += .UA
                        VB_Allgemein.BauteilErgebnisse.Decke.FXUA += .FXUA
                        VB_Allgemein.BauteilErgebnisse.Decke.FXUA_UWB += .FXUA_UWB
                        VB_Allgemein.BauteilErgebnisse.Decke.UWB += .UWB
                        ' The reference-building totals take every qualifying record, whatever its
                        ' Zone_Bauteillage.
                        VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA += .FXUA_Referenz
                        VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_UWB += .FXUA_UWB_Referenz
                        VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.UWB += .UWB_Referenz

                        ' Positions 1 and 3 count toward the Aussenbauteile totals and position 2
                        ' toward the Innenbauteile totals. Any other value adds only to the
                        ' overall sums above, so Flaeche can be larger than Umfassungsflaeche plus
                        ' Flaeche_Innenbauteile.
                        Select Case .Zone_Bauteillage
                            Case 1, 3
                                VB_Allgemein.BauteilErgebnisse.Decke.Umfassungsflaeche += (.Flaeche - .Abzugsflaeche)
                                VB_Allgemein.BauteilErgebnisse.Decke.UA_Aussenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Decke.FXUA_Aussenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Decke.FXUA_UWB_Aussenbauteile += .FXUA_UWB
                                VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_Aussenbauteile += .FXUA_Referenz
                                VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_UWB_Aussenbauteile += .FXUA_UWB_Referenz
                                ' The EnEV HT sums are only collected for positions 1 and 3; inner
                                ' records add nothing to them.
                                VB_Allgemein.BauteilErgebnisse.Decke.FXUA_UWB_HT_EnEV += .FXUA_UWB_EnEV
                                VB_Allgemein.BauteilErgebnisse.Decke_Referenzgebaeude.FXUA_UWB_HT_EnEV += .FXUA_UWB_Referenz_EnEV
                            Case 2
                                VB_Allgemein.BauteilErgebnisse.Decke.Flaeche_Innenbauteile += (.Flaeche - .Abzugsflaeche)
                                VB_Allgemein.BauteilErgebnisse.Decke.UA_Innenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Decke.FXUA_Innenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Decke.FXUA_UWB_Innenbauteile += .FXUA_UWB
                        End Select

                        ' Aussenwandflaeche is decided by the record's
                        ' Berechnung_Fensterflaechenanteil flag alone, not by the position switch
                        ' above, so a record can count here in any position.
                        If .Berechnung_Fensterflaechenanteil = True Then VB_Allgemein.BauteilErgebnisse.Decke.Aussenwandflaeche += (.Flaeche - .Abzugsflaeche)
                    End If
                End With
            Next Zaehler

        Catch ex As Exception
            ' If an exception occurs partway through, the totals keep whatever was added before
            ' the failing record.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Computes an area-weighted mean U-value. Each qualifying record adds UWert times its net area
    ''' divided by the overall Decke.Flaeche. For example, U 0.2 on 30 and U 0.3 on 10, with Flaeche
    ''' 40, give 0.15 + 0.075 = 0.225. The result is only correct if Bauteil_Decke_Summen_Berechnen
    ''' has just run over the same records.
    ''' </summary>
    Public Sub Bauteil_Decke_U_Wert_Durchschnitt_Berechnen()
        Try
            'Rücksetzen
            VB_Allgemein.BauteilErgebnisse.Decke.U_Wert_Durchschnitt = 0

            Dim Zaehler As Single
            For Zaehler = 1 To VB_Anzahl_BT_Decke
                With VB_BT_Decke(Zaehler)
                    'Bauteil muss die Bezeichnung haben und aktiv sein
                    If .Bezeichnung <> "" And .Aktiv = True Then VB_Allgemein.BauteilErgebnisse.Decke.U_Wert_Durchschnitt += .UWert * (.Flaeche - .Abzugsflaeche) / VB_Allgemein.BauteilErgebnisse.Decke.Flaeche
                End With
            Next Zaehler
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    'Dach
    Public Sub Bauteil_Dach_NWB_18599_Berechnen()
        Try
            Dim Zaehler As Single

            For Zaehler = 1 To VB_Anzahl_BT_Dach
                ' A new library object is created on every pass, and Konstante is set on it before
                ' any check. Only records that pass the check below are cleared and calculated;
                ' all others are left unchanged.
                Dim DLL_Bauteile As New DLL_18599.Class_NWB_Bauteil_Dach
                DLL_Bauteile.Konstante = VB_Konstante

                With VB_BT_Dach(Zaehler)
                    'Bauteil muss die Bezeichnung haben und aktiv sein
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        DLL_Bauteile.Clear()

                        'Übergabe Bauteilaufbauten
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert

                        'Gebäudeeigenschaften
                        DLL_Bauteile.DLL_Energieeinsparverordnung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                        ' The thermal bridge factor comes from the Nichtwohnbau settings; the
                        ' Wohnbau routines below read it from their own sections.
                        DLL_Bauteile.DLL_UWB = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert

                        'Übergabe der Temperaturen...
                        'Raum-Soll-Temp.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0 : DLL_Bauteile.DLL_Gebaeude_Solltemperatur = VB_Zonen(.Zone1).Raum_Solltemperatur
                            Case 1 : DLL_Bauteile.DLL_Gebaeude_Solltemperatur = VB_Einzonengebaeude.Raum_Solltemperatur
                            Case 3 : DLL_Bauteile.DLL_Gebaeude_Solltemperatur = VB_Anbau.Raum_Solltemperatur
                        End Select

                        ' The Anbau flag is only ever set to True here; when the setting is off,
                        ' the property keeps the value it has after Clear.
                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then DLL_Bauteile.DLL_Anbau = True

                        ' Heating and cooling setpoints for both adjoining zones are looked up
                        ' through each zone's normal usage profile and stored on the record before
                        ' it is handed over. Both Zone1 and Zone2 are read for every qualifying
                        ' record, so both must point to valid zone entries.
                        .Zone1_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung
                        .Zone2_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung

                        .Zone1_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung
                        .Zone2_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung

                        ' The record is passed in, calculated and then read back into the same
                        ' array slot. This is how the results reach Bauteil_Dach_Summen_Berechnen
                        ' and later steps.
                        DLL_Bauteile.DLL_Bauteil = VB_BT_Dach(Zaehler)
                        DLL_Bauteile.Berechnung()
                        VB_BT_Dach(Zaehler) = DLL_Bauteile.DLL_Bauteil
                    End If
                End With
            Next Zaehler

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Wohnbau variant using DLL_4108.Class_Dach. Only the build-up values and the Wohnbau thermal
    ''' bridge factor are passed; no regulation setting and no zone temperatures are set.
    ''' </summary>
    Public Sub Bauteil_Dach_WB_4108_Berechnen()
        Try
            Dim Zaehler As Single

            For Zaehler = 1 To VB_Anzahl_BT_Dach
                Dim DLL_Bauteile As New DLL_4108.Class_Dach
                DLL_Bauteile.Konstante = VB_Konstante

                With VB_BT_Dach(Zaehler)
                    'Bauteil muss die Bezeichnung haben und aktiv sein
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        DLL_Bauteile.Clear()

                        'Übergabe Bauteilaufbauten
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert

                        'Gebäudeeigenschaften
                        DLL_Bauteile.DLL_UWB = VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert

                        ' As in the other variants, the calculated record replaces the array entry
                        ' so the following totals see the new values.
                        DLL_Bauteile.DLL_Bauteil = VB_BT_Dach(Zaehler)
                        DLL_Bauteile.Berechnung()
                        VB_BT_Dach(Zaehler) = DLL_Bauteile.DLL_Bauteil
                    End If
                End With
            Next Zaehler

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Wohnbau variant using DLL_18599.Class_WB_Bauteil_Dach. It takes the regulation and thermal
    ''' bridge factor from the Wohnbau_Allgemein and Wohnbau_18599 settings and passes no zone
    ''' temperatures.
    ''' </summary>
    Public Sub Bauteil_Dach_WB_18599_Berechnen()
        Try

            Dim Zaehler As Single

            For Zaehler = 1 To VB_Anzahl_BT_Dach
                Dim DLL_Bauteile As New DLL_18599.Class_WB_Bauteil_Dach
                DLL_Bauteile.Konstante = VB_Konstante

                With VB_BT_Dach(Zaehler)
                    'Bauteil muss die Bezeichnung haben und aktiv sein
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        DLL_Bauteile.Clear()

                        'Übergabe Bauteilaufbauten
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert

                        'Gebäudeeigenschaften
                        DLL_Bauteile.DLL_Energieeinsparverordnung = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
                        DLL_Bauteile.DLL_UWB = VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert

                        ' The record goes in, Berechnung fills in its results, and the updated
                        ' record is stored back in VB_BT_Dach.
                        DLL_Bauteile.DLL_Bauteil = VB_BT_Dach(Zaehler)
                        DLL_Bauteile.Berechnung()
                        VB_BT_Dach(Zaehler) = DLL_Bauteile.DLL_Bauteil
                    End If
                End With
            Next Zaehler

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Dach counterpart of Bauteil_Decke_Summen_Berechnen, with the same reset, filter and position
    ''' split, but over VB_BT_Dach and the Dach totals. Running a Dach calculation routine first
    ''' makes sure the per-record values added here are current.
    ''' </summary>
    Public Sub Bauteil_Dach_Summen_Berechnen()
        Try
            VB_Allgemein.BauteilErgebnisse.Dach.Flaeche = 0
            VB_Allgemein.BauteilErgebnisse.Dach.UA = 0
            VB_Allgemein.BauteilErgebnisse.Dach.FXUA = 0
            VB_Allgemein.BauteilErgebnisse.Dach.FXUA_UWB = 0
            VB_Allgemein.BauteilErgebnisse.Dach.UWB = 0

            VB_Allgemein.BauteilErgebnisse.Dach.Umfassungsflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Dach.Aussenwandflaeche = 0
            VB_Allgemein.BauteilErgebnisse.Dach.UA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dach.FXUA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dach.FXUA_UWB_Aussenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.Dach.Flaeche_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dach.UA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dach.FXUA_Innenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dach.FXUA_UWB_Innenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA = 0
            VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_UWB = 0
            VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.UWB = 0
            VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_Aussenbauteile = 0
            VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_UWB_Aussenbauteile = 0

            VB_Allgemein.BauteilErgebnisse.Dach.FXUA_UWB_HT_EnEV = 0
            VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_UWB_HT_EnEV = 0

            ' The counter is a Single used as the array index, running from 1 to
            ' VB_Anzahl_BT_Dach. A count of zero leaves every total at the reset value 0.
            Dim Zaehler As Single
            For Zaehler = 1 To VB_Anzahl_BT_Dach
                With VB_BT_Dach(Zaehler)
                    'Bauteil muss die Bezeichnung haben und aktiv sein
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        ' Net area (Flaeche minus Abzugsflaeche) goes into the total used as the
                        ' divisor by Bauteil_Dach_U_Wert_Durchschnitt_Berechnen.
                        VB_Allgemein.BauteilErgebnisse.Dach.Flaeche += (.Flaeche - .Abzugsflaeche)
                        VB_Allgemein.BauteilErgebnisse.Dach.UA += .UA
                        VB_Allgemein.BauteilErgebnisse.Dach.FXUA += .FXUA
                        VB_Allgemein.BauteilErgebnisse.Dach.FXUA_UWB += .FXUA_UWB
                        VB_Allgemein.BauteilErgebnisse.Dach.UWB += .UWB
                        VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA += .FXUA_Referenz
                        VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_UWB += .FXUA_UWB_Referenz
                        VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.UWB += .UWB_Referenz

                        ' Positions 1 and 3 feed the Aussenbauteile totals and the EnEV HT totals;
                        ' position 2 feeds only the Innenbauteile totals. Other values count only
                        ' toward the overall sums.
                        Select Case .Zone_Bauteillage
                            Case 1, 3
                                VB_Allgemein.BauteilErgebnisse.Dach.Umfassungsflaeche += (.Flaeche - .Abzugsflaeche)
                                VB_Allgemein.BauteilErgebnisse.Dach.UA_Aussenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Dach.FXUA_Aussenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Dach.FXUA_UWB_Aussenbauteile += .FXUA_UWB
                                VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_Aussenbauteile += .FXUA_Referenz
                                VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_UWB_Aussenbauteile += .FXUA_UWB_Referenz
                                VB_Allgemein.BauteilErgebnisse.Dach.FXUA_UWB_HT_EnEV += .FXUA_UWB_EnEV
                                VB_Allgemein.BauteilErgebnisse.Dach_Referenzgebaeude.FXUA_UWB_HT_EnEV += .FXUA_UWB_Referenz_EnEV
                            Case 2
                                VB_Allgemein.BauteilErgebnisse.Dach.Flaeche_Innenbauteile += (.Flaeche - .Abzugsflaeche)
                                VB_Allgemein.BauteilErgebnisse.Dach.UA_Innenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Dach.FXUA_Innenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Dach.FXUA_UWB_Innenbauteile += .FXUA_UWB
                        End Select

                        ' Independent of the position switch: any qualifying record with
                        ' Berechnung_Fensterflaechenanteil set adds its net area to
                        ' Aussenwandflaeche.
                        If .Berechnung_Fensterflaechenanteil = True Then VB_Allgemein.BauteilErgebnisse.Dach.Aussenwandflaeche += (.Flaeche - .Abzugsflaeche)
                    End If
                End With
            Next Zaehler

        Catch ex As Exception
            ' On an exception, the records already processed stay summed and the rest are not
            ' added.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Area-weighted mean U-value for Dach, built the same way as the Decke version: each record
    ''' adds UWert times net area divided by Dach.Flaeche. For example, U 0.15 on 60 and U 0.25 on
    ''' 20, with Flaeche 80, give 0.1125 + 0.0625 = 0.175. Dach.Flaeche must come from a fresh run
    ''' of Bauteil_Dach_Summen_Berechnen over the same records.
    ''' </summary>
    Public Sub Bauteil_Dach_U_Wert_Durchschnitt_Berechnen()
        Try
            'Rücksetzen
            VB_Allgemein.BauteilErgebnisse.Dach.U_Wert_Durchschnitt = 0

            Dim Zaehler As Single
            For Zaehler = 1 To VB_Anzahl_BT_Dach
                With VB_BT_Dach(Zaehler)
                    'Bauteil muss die Bezeichnung haben und aktiv sein
                    If .Bezeichnung <> "" And .Aktiv = True Then VB_Allgemein.BauteilErgebnisse.Dach.U_Wert_Durchschnitt += .UWert * (.Flaeche - .Abzugsflaeche) / VB_Allgemein.BauteilErgebnisse.Dach.Flaeche
                End With
            Next Zaehler
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
End Module
