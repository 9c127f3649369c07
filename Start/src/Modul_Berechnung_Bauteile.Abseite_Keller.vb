' Runs the per-element heat-loss calculation for every Abseite and Keller element of the project
' and then totals the Abseite results. Each Berechnen routine walks the global element array from
' index 1 to the matching count. It skips entries with an empty Bezeichnung or Aktiv False and
' fills each remaining entry with layer values from VB_Bauteilaufbauten. It then passes the entry
' to a calculator object from DLL_18599 or DLL_4108 and writes the calculator's element back into
' the same slot. Bauteil_Abseite_Summen_Berechnen reads the values those routines produce.
' Bauteil_Abseite_U_Wert_Durchschnitt_Berechnen divides by the area total that the summing routine
' leaves behind, so the three must run in that order.
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports Infragistics.Win
Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.CompilerServices
Imports Microsoft.Win32
Imports System.Math
Imports System.Array
Imports System.Xml.XPath
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Rendering
Imports DLL_Structure.Berechnungsbaustein_Kostenguenstig_NWB
Imports System.Reflection
Imports DevComponents.DotNetBar.ToolStripEx
Imports DLL_Structure.Class_Structure
Imports System.Net.WebRequestMethods
Imports DLL_Structure.Luefteranlagen

Partial Module Modul_Berechnung_Bauteile

    ''' <summary>
    ''' Non-residential variant. The room set temperature comes from the zone, the single-zone
    ''' building or the extension, depending on the chosen calculation mode.
    ''' </summary>
    Public Sub Bauteil_Abseite_NWB_18599_Berechnen()

        Try

            ' The arrays are used 1-based. Slot 0 is never visited, and a count of 0 runs no
            ' iteration.
            For Index_Aktiv = 1 To VB_Anzahl_BT_Abseite

                ' A fresh calculator is created for every index, including skipped ones, so no
                ' state from the previous element can carry over.
                Dim Berechnung As New DLL_18599.Class_NWB_Bauteil_Abseite

                Berechnung.Konstante = VB_Konstante

                With VB_BT_Abseite(Index_Aktiv)
                    ' Unnamed or inactive entries are left exactly as they are. They are neither
                    ' recalculated nor cleared.
                    If .Bezeichnung <> "" And .Aktiv = True Then

                        Berechnung.Clear()

                        ' Bauteilaufbauten is an index into the construction table. The element's
                        ' copy of U, Rsi and Rse is refreshed on every run, so edits to the
                        ' construction reach the element here.
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert
                        Berechnung.DLL_Energieeinsparverordnung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

                        Berechnung.DLL_UWB = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert

                        ' Only modes 0, 1 and 3 assign a set temperature. Any other value leaves
                        ' DLL_Gebaeude_Solltemperatur at whatever the calculator holds after
                        ' Clear.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0
                                Berechnung.DLL_Gebaeude_Solltemperatur = VB_Zonen(.Zone1).Raum_Solltemperatur
                            Case 1
                                Berechnung.DLL_Gebaeude_Solltemperatur = VB_Einzonengebaeude.Raum_Solltemperatur
                            Case 3
                                Berechnung.DLL_Gebaeude_Solltemperatur = VB_Anbau.Raum_Solltemperatur
                        End Select

                        ' The flag is only ever switched on here. When the option is off, nothing
                        ' sets it to False.
                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then
                            Berechnung.DLL_Anbau = True
                        End If

                        ' Both Zone1 and Zone2 are looked up for every element, so both must point
                        ' to valid entries in VB_Zonen, and their profile numbers must point to
                        ' valid entries in VB_Zonen_Nutzungsprofil.
                        .Zone1_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung
                        .Zone2_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung

                        .Zone1_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung
                        .Zone2_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung

                        ' All field updates above happen before this handover, so the element
                        ' given to the calculator already carries the refreshed layer values and
                        ' zone temperatures.
                        Berechnung.DLL_Bauteil = VB_BT_Abseite(Index_Aktiv)

                        ' Any exception thrown here ends the whole loop. Elements after the
                        ' failing one keep their results from the previous run.
                        Berechnung.Berechnung()

                        ' The calculator's element, with its computed results, replaces the array
                        ' slot. Later summing reads the results only from this slot.
                        VB_BT_Abseite(Index_Aktiv) = Berechnung.DLL_Bauteil

                    End If
                End With

            Next

        Catch ex As Exception
            ' Errors are only shown to the user with their message and stack trace. The caller
            ' gets no signal, so totals computed afterwards may rest on partly updated elements.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Residential variant on the DLL_4108 calculator. It needs no set temperature or zone data,
    ''' only the construction values and the residential thermal-bridge factor.
    ''' </summary>
    Public Sub Bauteil_Abseite_WB_4108_Berechnen()

        Try

            For Index_Aktiv = 1 To VB_Anzahl_BT_Abseite

                Dim Berechnung As New DLL_4108.Class_Abseite

                Berechnung.Konstante = VB_Konstante

                With VB_BT_Abseite(Index_Aktiv)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        Berechnung.Clear()

                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert
                        Berechnung.DLL_UWB = VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert

                        Berechnung.DLL_Bauteil = VB_BT_Abseite(Index_Aktiv)

                        Berechnung.Berechnung()
                        VB_BT_Abseite(Index_Aktiv) = Berechnung.DLL_Bauteil
                    End If
                End With

            Next

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Residential variant on the DLL_18599 calculator. The energy-law setting and the
    ''' thermal-bridge factor are taken from the residential 18599 settings, not from the 4108 ones.
    ''' </summary>
    Public Sub Bauteil_Abseite_WB_18599_Berechnen()

        Try

            For Index_Aktiv = 1 To VB_Anzahl_BT_Abseite

                Dim Berechnung As New DLL_18599.Class_WB_Bauteil_Abseite

                Berechnung.Konstante = VB_Konstante

                With VB_BT_Abseite(Index_Aktiv)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        Berechnung.Clear()

                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert
                        Berechnung.DLL_Energieeinsparverordnung = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                        Berechnung.DLL_UWB = VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert

                        Berechnung.DLL_Bauteil = VB_BT_Abseite(Index_Aktiv)

                        Berechnung.Berechnung()
                        VB_BT_Abseite(Index_Aktiv) = Berechnung.DLL_Bauteil
                    End If
                End With

            Next

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Rebuilds all Abseite totals from scratch. Every accumulator is zeroed first, so calling the
    ''' routine twice does not double the sums.
    ''' </summary>
    Public Sub Bauteil_Abseite_Summen_Berechnen()

        Try

            ' Totals for the actual building. The reference-building block below keeps only the
            ' transmission sums, not the areas.
            With VB_Allgemein.BauteilErgebnisse.Abseite
                .Flaeche = 0
                .UA = 0
                .FXUA = 0
                .FXUA_UWB = 0
                .UWB = 0

                .Umfassungsflaeche = 0
                .Aussenwandflaeche = 0

                .UA_Aussenbauteile = 0
                .FXUA_Aussenbauteile = 0
                .FXUA_UWB_Aussenbauteile = 0

                .Flaeche_Innenbauteile = 0
                .UA_Innenbauteile = 0
                .FXUA_Innenbauteile = 0
                .FXUA_UWB_Innenbauteile = 0
            End With

            With VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude
                .FXUA = 0
                .FXUA_UWB = 0
                .UWB = 0

                .FXUA_Aussenbauteile = 0
                .FXUA_UWB_Aussenbauteile = 0
            End With

            ' The HT sums are zeroed separately because, unlike the other sums, they grow only for
            ' elements in positions 1 and 3.
            VB_Allgemein.BauteilErgebnisse.Abseite.FXUA_UWB_HT_EnEV = 0
            VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude.FXUA_UWB_HT_EnEV = 0

            ' Filtering matches the calculation routines, so only elements that were just
            ' recalculated are summed.
            For Index_Aktiv = 1 To VB_Anzahl_BT_Abseite

                With VB_BT_Abseite(Index_Aktiv)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        ' All areas are net areas, Flaeche minus Abzugsflaeche. For example, an
                        ' element with Flaeche 10 and Abzugsflaeche 2 adds 8.
                        VB_Allgemein.BauteilErgebnisse.Abseite.Flaeche += .Flaeche - .Abzugsflaeche
                        VB_Allgemein.BauteilErgebnisse.Abseite.UA += .UA
                        VB_Allgemein.BauteilErgebnisse.Abseite.FXUA += .FXUA
                        VB_Allgemein.BauteilErgebnisse.Abseite.FXUA_UWB += .FXUA_UWB
                        VB_Allgemein.BauteilErgebnisse.Abseite.UWB += .UWB
                        VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude.FXUA += .FXUA_Referenz
                        VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude.FXUA_UWB += .FXUA_UWB_Referenz
                        VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude.UWB += .UWB_Referenz

                        ' Positions 1 and 3 count toward the outer-element sums and the enclosing
                        ' area. Position 2 counts as an inner element. Any other value reaches
                        ' only the overall sums above.
                        Select Case .Zone_Bauteillage
                            Case 1, 3
                                VB_Allgemein.BauteilErgebnisse.Abseite.Umfassungsflaeche += .Flaeche - .Abzugsflaeche
                                VB_Allgemein.BauteilErgebnisse.Abseite.UA_Aussenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Abseite.FXUA_Aussenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Abseite.FXUA_UWB_Aussenbauteile += .FXUA_UWB
                                VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude.FXUA_Aussenbauteile += .FXUA_Referenz
                                VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude.FXUA_UWB_Aussenbauteile += .FXUA_UWB_Referenz
                                VB_Allgemein.BauteilErgebnisse.Abseite.FXUA_UWB_HT_EnEV += .FXUA_UWB_EnEV
                                VB_Allgemein.BauteilErgebnisse.Abseite_Referenzgebaeude.FXUA_UWB_HT_EnEV += .FXUA_UWB_Referenz_EnEV

                            ' Inner elements get no reference-building or HT share, so they affect
                            ' only the actual building's inner-element sums.
                            Case 2
                                VB_Allgemein.BauteilErgebnisse.Abseite.Flaeche_Innenbauteile += .Flaeche - .Abzugsflaeche
                                VB_Allgemein.BauteilErgebnisse.Abseite.UA_Innenbauteile += .UA
                                VB_Allgemein.BauteilErgebnisse.Abseite.FXUA_Innenbauteile += .FXUA
                                VB_Allgemein.BauteilErgebnisse.Abseite.FXUA_UWB_Innenbauteile += .FXUA_UWB
                        End Select

                        ' The wall-area total for the window-area share depends only on this flag,
                        ' whatever the element's position, so an element can be counted both here
                        ' and as an inner element.
                        If .Berechnung_Fensterflaechenanteil = True Then
                            VB_Allgemein.BauteilErgebnisse.Abseite.Aussenwandflaeche += .Flaeche - .Abzugsflaeche
                        End If

                    End If
                End With

            Next

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Area-weighted mean U-value. Each active element adds UWert times its net area divided by the
    ''' total Abseite area. For example, 0.3 on 8 m² and 0.2 on 12 m² with a total of 20 m² gives
    ''' 0.12 + 0.12 = 0.24.
    ''' </summary>
    Public Sub Bauteil_Abseite_U_Wert_Durchschnitt_Berechnen()

        Try
            ' The divisor is Abseite.Flaeche from Bauteil_Abseite_Summen_Berechnen, which must
            ' have run first on the same element states. A total of zero gives no usable average.
            VB_Allgemein.BauteilErgebnisse.Abseite.U_Wert_Durchschnitt = 0
            For Index_Aktiv = 1 To VB_Anzahl_BT_Abseite

                With VB_BT_Abseite(Index_Aktiv)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        ' The result uses UWert, the calculator's output, not
                        ' UWert_Bauteilaufbauten from the construction table.
                        VB_Allgemein.BauteilErgebnisse.Abseite.U_Wert_Durchschnitt += .UWert * (.Flaeche - .Abzugsflaeche) / VB_Allgemein.BauteilErgebnisse.Abseite.Flaeche
                    End If
                End With

            Next
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Non-residential basement variant. Besides the set temperature, the selected mode also
    ''' decides which floor-slab perimeter is written into the element's Umfang.
    ''' </summary>
    Public Sub Bauteil_Keller_NWB_18599_Berechnen()

        Try

            For Index_Aktiv = 1 To VB_Anzahl_BT_Keller

                Dim Berechnung As New DLL_18599.Class_NWB_Bauteil_Keller

                Berechnung.Konstante = VB_Konstante

                With VB_BT_Keller(Index_Aktiv)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        Berechnung.Clear()

                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert

                        ' Modes other than 0, 1 and 3 leave both Umfang and the set temperature
                        ' untouched, so the element keeps its previous perimeter.
                        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                            Case 0
                                .Umfang = VB_Zonen(.Zone1).Sohlenumfang
                                Berechnung.DLL_Gebaeude_Solltemperatur = VB_Zonen(.Zone1).Raum_Solltemperatur
                            Case 1
                                .Umfang = VB_Einzonengebaeude.Sohlenumfang
                                Berechnung.DLL_Gebaeude_Solltemperatur = VB_Einzonengebaeude.Raum_Solltemperatur
                            Case 3
                                .Umfang = VB_Anbau.Sohlenumfang
                                Berechnung.DLL_Gebaeude_Solltemperatur = VB_Anbau.Raum_Solltemperatur
                        End Select

                        Berechnung.DLL_Energieeinsparverordnung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                        Berechnung.DLL_UWB = VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert

                        If VB_Allgemein.Nichtwohnbau.Anbau_P9_A4 = True Then
                            Berechnung.DLL_Anbau = True
                        End If

                        .Zone1_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung
                        .Zone2_Temp_Heizung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Heizung

                        .Zone1_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone1).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung
                        .Zone2_Temp_Kuehlung = VB_Zonen_Nutzungsprofil(VB_Zonen(.Zone2).Nutzungsprofil_Normal_Nr).Raum_Solltemperatur_Kuehlung

                        ' Umfang and the zone temperatures are set above on the array element, so
                        ' they are part of the element handed over here.
                        Berechnung.DLL_Bauteil = VB_BT_Keller(Index_Aktiv)

                        Berechnung.Berechnung()

                        VB_BT_Keller(Index_Aktiv) = Berechnung.DLL_Bauteil

                    End If
                End With

            Next

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Residential 4108 basement variant. Every basement element gets the same building-wide
    ''' perimeter, and the calculator is told which calculation method is selected for the
    ''' residential building.
    ''' </summary>
    Public Sub Bauteil_Keller_WB_4108_Berechnen()

        Try

            For Index_Aktiv = 1 To VB_Anzahl_BT_Keller

                Dim Berechnung As New DLL_4108.Class_Keller

                Berechnung.Konstante = VB_Konstante

                With VB_BT_Keller(Index_Aktiv)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        Berechnung.Clear()
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert
                        .Umfang = VB_Allgemein.Wohnbau.Sohlenumfang

                        Berechnung.DLL_Berechnungsverfahren = VB_Allgemein.Wohnbau.Berechnungsverfahren
                        Berechnung.DLL_UWB = VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert

                        Berechnung.DLL_Bauteil = VB_BT_Keller(Index_Aktiv)

                        Berechnung.Berechnung()
                        VB_BT_Keller(Index_Aktiv) = Berechnung.DLL_Bauteil
                    End If
                End With

            Next

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Residential 18599 basement variant, parallel to the 4108 one, but without a
    ''' calculation-method setting.
    ''' </summary>
    Public Sub Bauteil_Keller_WB_18599_Berechnen()

        Try

            For Index_Aktiv = 1 To VB_Anzahl_BT_Keller

                Dim Berechnung As New DLL_18599.Class_WB_Bauteil_Keller

                Berechnung.Konstante = VB_Konstante

                With VB_BT_Keller(Index_Aktiv)
                    If .Bezeichnung <> "" And .Aktiv = True Then
                        Berechnung.Clear()
                        .UWert_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).UWert
                        .RSI_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSIWert
                        .RSE_Bauteilaufbauten = VB_Bauteilaufbauten(.Bauteilaufbauten).RSEWert
                        ' The perimeter is read from the global VB_Wohnbau_18599. The energy-law
                        ' setting and the thermal-bridge factor below come from
                        ' VB_Allgemein.Wohnbau_Allgemein and VB_Allgemein.Wohnbau_18599.
                        .Umfang = VB_Wohnbau_18599.Sohlenumfang

                        Berechnung.DLL_Energieeinsparverordnung = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                        Berechnung.DLL_UWB = VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert

                        Berechnung.DLL_Bauteil = VB_BT_Keller(Index_Aktiv)

                        Berechnung.Berechnung()
                        VB_BT_Keller(Index_Aktiv) = Berechnung.DLL_Bauteil
                    End If
                End With

            Next

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub

End Module
