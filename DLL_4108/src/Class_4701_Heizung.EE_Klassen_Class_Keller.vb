' Two classes share this file. Class_4701_Heizung splits a heating plant's generated heat output
' into renewable-energy categories: each category's input is found from the generator and
' energy-carrier codes of up to two generators, plus a solar share, scaled to the usable floor
' area. The same class also has a routine that clears the plant's four error flags and a base-10
' log helper. Class_Keller works on a single basement component. The caller sets its public fields
' first, and then Berechnung writes into DLL_Bauteil the temperature-correction factor FX, the
' heat-loss products, the reference values and the pass/fail texts. The Ergebnisse functions work
' on the entry at index Anlagennummer and return Ergebnisse, so callers should carry on with the
' returned value.
Partial Public Class Class_4701_Heizung

    Public Function Berechnung_EE_Klassen(ByVal Heizung As DLL_Structure.Class_Structure.Var4701Heizung, ByVal Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, ByVal Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse

        ' All nine category fields are set to zero first because every section below adds with +=.
        ' Without this reset, calling the function again for the same plant would add onto the
        ' totals from the earlier call.
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_outg = 0 'erneuerbare-Energien-Klasse - Input für die Trinkwassererzeugung aller Fälle - Multiplikator
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Solarthermie = 0 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Solarthermie 
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Geothermie = 0 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Geothermie - Wärmepumpe
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Umweltwaerme = 0 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Umweltwärme - Wärmepumpe
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Abwaermeabwasser = 0 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Abwärme/Abwasser - Wärmepumpe
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_FesteBiomasse = 0 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - feste Biomasse
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_GasfoermigeBiomasse = 0 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - gasförmige Biomasse
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Fernwaerme = 0 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Fernwärme
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV = 0 'erneuerbare-Energien-Klasse - Hilfsstrombedarf Wärmepumpe p für PV bzw. Strom für die Trinkwassererzeugung mit Wärmepumpe oder Gebläsepaket

        ' This is the plant's total output without any share applied: per-area output times area.
        ' For example, q_H_Outg 50 with Nutzflaeche 120 gives 6000.
        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_outg = Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Trinkwassererzeugung aller Fälle - Multiplikator                    

        ' The solar share Anteil_H_g_3 is only counted for methods 0 to 2. Method 3 and any other
        ' code leave the solar field at the zero set above. Example: 50 × 0.1 × 120 = 600.
        Select Case Heizung.q_h_g_verfahren
            Case 0, 1, 2 'Andere Verfahren
                If Not Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_3 = 0 Then
                    Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Solarthermie = Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_3 * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Solarthermie                      
                Else
                    Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Solarthermie = 0 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Solarthermie   
                End If
            Case 3 'Strom-Direktheizung   
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Solarthermie = 0 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Solarthermie
        End Select

        ' Each generator slot is checked on its own, and both slots add into the same field. If
        ' both generators are ground-source codes, their contributions are summed. Contribution =
        ' (q_H_Outg × share − q_H_g_HE_n) × Nutzflaeche, e.g. (50 × 0.8 − 10) × 120 = 3600. The
        ' result is not clamped, so it turns negative when q_H_g_HE_n is larger than the shared
        ' output.
        Select Case Heizung.q_h_g_Erzeuger_1

            Case 5, 6, 7, 8, 80, 81, 82, 83 'Wärmepumpe elektrisch, Erdreich
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Geothermie += (Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_1 - Ergebnisse.Q_H(Anlagennummer).q_H_g_HE_1) * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Geothermie - Wärmepumpe
                ' The auxiliary power value is added as it stands, without being multiplied by
                ' Nutzflaeche as the heat fields are.
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV += Ergebnisse.Q_H(Anlagennummer).q_H_P_1_a 'erneuerbare-Energien-Klasse - Hilfsstrombedarf Wärmepumpe p für PV bzw. Strom für die Trinkwassererzeugung mit Wärmepumpe oder Gebläsepaket
        End Select

        ' Same rule for the second generator, using Anteil_H_g_2, q_H_g_HE_2 and q_H_P_2_a.
        Select Case Heizung.q_h_g_Erzeuger_2

            Case 5, 6, 7, 8, 80, 81, 82, 83 'Wärmepumpe elektrisch, Erdreich
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Geothermie += (Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_2 - Ergebnisse.Q_H(Anlagennummer).q_H_g_HE_2) * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Geothermie - Wärmepumpe
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV += Ergebnisse.Q_H(Anlagennummer).q_H_P_2_a 'erneuerbare-Energien-Klasse - Hilfsstrombedarf Wärmepumpe p für PV bzw. Strom für die Trinkwassererzeugung mit Wärmepumpe oder Gebläsepaket

        End Select


        ' Same formula as the ground-source block, but codes 9, 10, 84 and 85 go to the
        ' ambient-heat field. The auxiliary power feeds the same shared sum.
        Select Case Heizung.q_h_g_Erzeuger_1

            Case 9, 10, 84, 85 'Wärmepumpe elektrisch, Umgebungsluft

                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Umweltwaerme += (Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_1 - Ergebnisse.Q_H(Anlagennummer).q_H_g_HE_1) * _
                    Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Umweltwärme - Wärmepumpe
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV += Ergebnisse.Q_H(Anlagennummer).q_H_P_1_a 'erneuerbare-Energien-Klasse - Hilfsstrombedarf Wärmepumpe p für PV bzw. Strom für die Trinkwassererzeugung mit Wärmepumpe oder Gebläsepaket
        End Select

        Select Case Heizung.q_h_g_Erzeuger_2

            Case 9, 10, 84, 85 'Wärmepumpe elektrisch, Umgebungsluft

                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Umweltwaerme += (Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_2 - Ergebnisse.Q_H(Anlagennummer).q_H_g_HE_2) * _
                    Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Umweltwärme - Wärmepumpe
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV += Ergebnisse.Q_H(Anlagennummer).q_H_P_2_a 'erneuerbare-Energien-Klasse - Hilfsstrombedarf Wärmepumpe p für PV bzw. Strom für die Trinkwassererzeugung mit Wärmepumpe oder Gebläsepaket
        End Select

        ' Codes 11 and 12 use the heat-pump formula too, with the result going to the waste-heat
        ' field.
        Select Case Heizung.q_h_g_Erzeuger_1 'Wärmepumpe elektrisch, Abwärme/Abwasser
            Case 11, 12
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Abwaermeabwasser += (Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_1 - Ergebnisse.Q_H(Anlagennummer).q_H_g_HE_1) * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Abwärme/Abwasser - Wärmepumpe
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV += Ergebnisse.Q_H(Anlagennummer).q_H_P_1_a 'erneuerbare-Energien-Klasse - Hilfsstrombedarf Wärmepumpe p für PV bzw. Strom für die Trinkwassererzeugung mit Wärmepumpe oder Gebläsepaket

        End Select
        Select Case Heizung.q_h_g_Erzeuger_2 'Wärmepumpe elektrisch, Abwärme/Abwasser
            Case 11, 12
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Abwaermeabwasser += (Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_2 - Ergebnisse.Q_H(Anlagennummer).q_H_g_HE_2) * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Abwärme/Abwasser - Wärmepumpe
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_p_Strom_fuer_PV += Ergebnisse.Q_H(Anlagennummer).q_H_P_2_a 'erneuerbare-Energien-Klasse - Hilfsstrombedarf Wärmepumpe p für PV bzw. Strom für die Trinkwassererzeugung mit Wärmepumpe oder Gebläsepaket
        End Select


        ' Solid biomass needs two conditions at once: generator code 26 to 28 and energy carrier
        ' 5. Unlike the heat pumps, nothing is subtracted, so the contribution is output × share ×
        ' area.
        Select Case Heizung.q_h_g_Erzeuger_1
            Case 26, 27, 28 'Biomasse
                Select Case Heizung.q_h_g_Energietraeger_1
                    Case 5 'feste Biomasse
                        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_FesteBiomasse += Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_1 * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche  'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - feste Biomasse 
                End Select
        End Select
        Select Case Heizung.q_h_g_Erzeuger_2
            Case 26, 27, 28 'Biomasse
                Select Case Heizung.q_h_g_Energietraeger_2
                    Case 5 'feste Biomasse
                        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_FesteBiomasse += Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_2 * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche  'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - feste Biomasse 
                End Select
        End Select

        ' Gaseous biomass is selected by energy carrier alone, with no check on the generator
        ' code. A carrier of 12 to 14 therefore counts with any generator.
        Select Case Heizung.q_h_g_Energietraeger_1
            Case 12, 13, 14 'gasförmige Biomasse
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_GasfoermigeBiomasse += Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_1 * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche    'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - gasförmige Biomasse
        End Select
        Select Case Heizung.q_h_g_Energietraeger_2
            Case 12, 13, 14 'gasförmige Biomasse
                Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_GasfoermigeBiomasse += Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_2 * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche                'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - gasförmige Biomasse     
        End Select

        ' District heat is counted only when the generator code is 20 or 90 and the energy carrier
        ' is 7 or 9.
        Select Case Heizung.q_h_g_Erzeuger_1
            Case 20, 90
                Select Case Heizung.q_h_g_Energietraeger_1
                    Case 7, 9 'Fernwärme
                        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Fernwaerme += Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_1 * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Fernwärme 
                End Select
        End Select
        Select Case Heizung.q_h_g_Erzeuger_2
            Case 20, 90
                Select Case Heizung.q_h_g_Energietraeger_2
                    Case 7, 9 'Fernwärme
                        Ergebnisse.Q_H(Anlagennummer).EE_Klasse_Q_Fernwaerme += Ergebnisse.Q_H(Anlagennummer).q_H_Outg * Ergebnisse.Q_H(Anlagennummer).Anteil_H_g_2 * Ergebnisse.Q_H(Anlagennummer).Nutzflaeche 'erneuerbare-Energien-Klasse - Input für die Haus-/Trinkwassererzeugung - Fernwärme 
                End Select
        End Select

        ' The caller should use this returned value, since every result is written into the Q_H
        ' entry of Ergebnisse.
        Return Ergebnisse

    End Function

    ''' <summary>
    ''' This clears the four error flags of the plant at index Anlagennummer, for example before a
    ''' new calculation pass. An exception, such as an index outside Q_H, is shown to the user
    ''' instead of being passed up.
    ''' </summary>
    Public Function Fehler_Heizung_Zuruecksetzen(ByVal Ergebnisse As DLL_Structure.Class_Structure.VarWohnbauErgebnisse, ByVal Anlagennummer As Single) As DLL_Structure.Class_Structure.VarWohnbauErgebnisse
        Try
            Ergebnisse.Q_H(Anlagennummer).Fehler_q_H_ce = False
            Ergebnisse.Q_H(Anlagennummer).Fehler_q_H_d = False
            Ergebnisse.Q_H(Anlagennummer).Fehler_q_H_s = False
            Ergebnisse.Q_H(Anlagennummer).Fehler_q_H_g = False
            Return Ergebnisse
        Catch ex As Exception
            ' After the message box the caller gets Ergebnisse as filled so far.
            MsgBox(ex.Message & "/" & ex.StackTrace)
            Return Ergebnisse
        End Try

    End Function

    ''' <summary>
    ''' This computes the base-10 logarithm by change of base, e.g. Lg(100) = 2. No return type is
    ''' declared, so the result comes back as Object. Wert = 0 gives negative infinity and a
    ''' negative Wert gives NaN.
    ''' </summary>
    Function Lg(Wert As Single)
        Lg = Math.Log(Wert) / Math.Log(10)
    End Function
End Class

''' <summary>
''' This class calculates one basement component. The caller assigns Konstante, DLL_Bauteil, DLL_UWB
''' and DLL_Berechnungsverfahren, then calls Berechnung, which writes every result back into
''' DLL_Bauteil.
''' </summary>
Public Class Class_Keller
    'Zuweisungen der Variablen aus dem Hauptprogramm / Schnittstelle
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT
    ''' <summary>
    ''' This is a per-area surcharge: Berechnung adds net area × DLL_UWB to FXUA to get FXUA_UWB.
    ''' </summary>
    Public DLL_UWB As Single
    ''' <summary>
    ''' Value 0 looks FX up from the table by use type, ratio and layer resistance. Values 1 and 2
    ''' set a fixed FX of 0.6. Any other value leaves FX at the zero set at the start of Berechnung.
    ''' </summary>
    Public DLL_Berechnungsverfahren As Single

    ''' <summary>
    ''' Clear has an empty body, so calling it changes no state.
    ''' </summary>
    Sub Clear()

    End Sub

    ''' <summary>
    ''' The steps depend on their order. Fill in the plate dimensions, then pick RSI, RSE and UWert,
    ''' then determine FX, then form the products from FX. The reference values and the two
    ''' requirement checks come last, and they reuse RSI, RSE and FX.
    ''' </summary>
    Sub Berechnung()

        'Variablendeklaration
        Dim UmfangzuFlaeche, Schichtwiderstand As Single
        Dim UWert_Soll As Single

        With DLL_Bauteil

            ' These outputs are reset for every call, so an inactive or unnamed component ends
            ' with zero products and empty labels. UWert_Referenz and the requirement texts are
            ' not reset, and they keep whatever values they held before.
            .UA = 0
            .FXUA = 0
            .FX = 0
            .FXUA_UWB = 0

            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            .RSI = 0
            .RSE = 0
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0

            ' Only a component that is active and has a non-empty name gets calculated. Every
            ' other component keeps just the reset values above.
            If .Aktiv And Not .Bezeichnung = "" Then

                ' If either plate dimension is zero (the product is zero), both are replaced, even
                ' when the other one was filled in. For example, Flaeche 100 with Abzugsflaeche 10
                ' gives a plate area of 90, and the plate perimeter is taken from Umfang.
                If .Bodenplattenmass_Flaeche * .Bodenplattenmass_Umfang = 0 Then
                    'Für den Fall das Werte nicht eingetragen wurden!!!!
                    .Bodenplattenmass_Flaeche = .Flaeche - .Abzugsflaeche
                    .Bodenplattenmass_Umfang = .Umfang
                End If


                'Beschriftung der Nutzungsart
                Select Case .Nutzungsart
                    ' A Nutzungsart outside 0 to 4 leaves Nutzungsart_Lang as the empty string
                    ' from the reset.
                    Case Is = 0
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_1
                    Case Is = 1
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2
                    Case Is = 2
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_3
                    Case Is = 3
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_4
                    Case Is = 4
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_5
                End Select


                ' When no layered construction exists, the surface resistances come from the use
                ' type: 0.13 and 0 for code 0, and 0.17 and 0.17 for codes 1 to 4. For any other
                ' code, both stay at the zero from the reset.
                If .Bauteilaufbauten = 0 Then
                    '+++++++++++++++++++++++Wenn keine Eingabe über die Bauteilaufbauten vorlag wird mit Standardwerten weitergegegangen ++++++++++++++++++++++++++++
                    Select Case .Nutzungsart
                        Case Is = 0 ' Nicht ausgebaut
                            .RSI = 0.13 'nicht geprüfter Feuchtekeller -    'Mitte unterster Fußboden  Tabelle_5  DIN-4108 Teil 6
                            .RSE = 0 'Erdreich
                        Case Is = 1, 2, 3, 4 ' Ausgebaut
                            .RSI = 0.17 'geprüfter Feuchtekeller -    'Mitte unterster Fußboden - Literatur Bayrisches Heft 120
                            .RSE = 0.17 ' Vor Kopf - Literatur Bayrisches Heft 120
                    End Select
                Else
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If

                ' The layered construction overrides the entered UWert only when it exists.
                ' Otherwise the UWert already stored in the component is used.
                If .Bauteilaufbauten = 0 Then
                Else
                    .UWert = .UWert_Bauteilaufbauten
                End If
                Select Case DLL_Berechnungsverfahren
                    Case 0
                        ' This guard keeps the ratio and 1/UWert away from division by zero. If
                        ' any of the three values is not positive, FX stays 0, and so FXUA and the
                        ' other FX-based products become 0 too.
                        If .Bodenplattenmass_Umfang > 0 And .UWert > 0 And .Bodenplattenmass_Flaeche > 0 Then

                            'Berechnung des dynamischen FX Faktors nach der ENEV
                            UmfangzuFlaeche = .Bodenplattenmass_Flaeche / (0.5 * .Bodenplattenmass_Umfang)
                            ' Thermal resistance of the layers without the surface resistances.
                            ' For example, UWert 0.5 with RSI 0.13 and RSE 0 gives 2 − 0.13 =
                            ' 1.87.
                            Schichtwiderstand = (1 / .UWert) - .RSI - .RSE

                            .FX = 0

                            ' Use type 0 depends only on the resistance: 0.4 up to 1, and 0.6
                            ' above 1, whatever the ratio band. Types 1 and 3, and types 2 and 4,
                            ' depend only on the ratio. The bands are below 5, 5 to 10 inclusive,
                            ' and above 10, so every ratio lands in one of them. A use type
                            ' outside 0 to 4 leaves FX at 0.
                            Select Case .Nutzungsart
                                Case 0
                                    Select Case UmfangzuFlaeche
                                        Case Is < 5
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.4
                                                Case Is > 1
                                                    .FX = 0.6
                                            End Select
                                        Case 5 To 10
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.4
                                                Case Is > 1
                                                    .FX = 0.6
                                            End Select
                                        Case Is > 10
                                            Select Case Schichtwiderstand
                                                Case Is <= 1
                                                    .FX = 0.4
                                                Case Is > 1
                                                    .FX = 0.6
                                            End Select
                                    End Select
                                ' Example: a ratio of 4.5 with use type 1 gives FX 0.7, and the
                                ' same ratio with use type 2 gives 0.55.
                                Case 1, 3
                                    Select Case UmfangzuFlaeche
                                        Case Is < 5
                                            .FX = 0.7
                                        Case 5 To 10
                                            .FX = 0.65
                                        Case Is > 10
                                            .FX = 0.55
                                    End Select
                                Case 2, 4
                                    Select Case UmfangzuFlaeche
                                        Case Is < 5
                                            .FX = 0.55
                                        Case 5 To 10
                                            .FX = 0.5
                                        Case Is > 10
                                            .FX = 0.45
                                    End Select
                            End Select

                        End If

                    ' Both of these methods use 0.6 no matter what the geometry, U-value or use
                    ' type is.
                    Case 1, 2
                        .FX = 0.6

                End Select

                ' The export labels are the same fixed values for every basement component. Only
                ' the zone name comes from the component.
                .Zone_Bauteillage_Lang = .Zone1 & " / A"
                .Himmelsrichtung_XML = "HOR"
                .Medium_XML = "Raumluft"
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                ' Worked example: net area 90 with UWert 0.5 gives UA 45. FX 0.6 then gives FXUA
                ' 27, and DLL_UWB 0.05 adds 4.5, so FXUA_UWB is 31.5.
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                .FXUA = .UA * .FX
                .FXUA_UWB = .FXUA + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                ' This is the same quantity as FXUA_UWB, written out as a single expression.
                .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX + (.Flaeche - .Abzugsflaeche) * DLL_UWB


                '******************* Ermittlung des Wärmedurchgangskoeffizient nach der EnEv  ****************************

                Select Case .Nutzungsart
                    ' Use types 0 to 2 get a reference U of 0.35. Types 3 and 4 use the
                    ' component's own UWert as the reference. Any other type keeps the previous
                    ' UWert_Referenz, because that field is not reset.
                    Case 0
                        .UWert_Referenz = 0.35
                    Case 1, 2
                        .UWert_Referenz = 0.35
                    Case 3, 4
                        .UWert_Referenz = .UWert
                End Select
                ' The reference products reuse the FX found above and a fixed surcharge of 0.05 in
                ' place of DLL_UWB. With net area 90: 90 × 0.35 = 31.5, times 0.6 is 18.9, plus
                ' 4.5 gives 23.4.
                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz

                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche - .Abzugsflaeche) * 0.05

                .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX + (.Flaeche - .Abzugsflaeche) * 0.05

                '---------------------------Beginn Ausgabeteil nach der EnEV -----------------------------

                Select Case .Bauteilverfahren
                    ' Each text is formatted with two decimals in the current culture. Code 0
                    ' reports only the actual U. Codes 51, 52 and 54 check against a limit of 0.3,
                    ' and code 53 against 0.5. The check passes when U is at or below the limit.
                    ' Any other code leaves all three texts as they were.
                    Case 0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2, , , ).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    Case Is = 51, 52, 54
                        UWert_Soll = 0.3
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2, , , ).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2, , , ).ToString
                        If .UWert <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 53
                        UWert_Soll = 0.5
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2, , , ).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2, , , ).ToString
                        If .UWert <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                End Select

                ' This uses the same resistance as the FX table. It is checked against 1.2 for use
                ' type 0 and 0.9 for types 1 to 4, and passes when it reaches or exceeds the
                ' target (e.g. 1.87 ≥ 1.2). A use type outside 0 to 4 leaves the texts unchanged.
                If .UWert > 0 Then '----------------------------------------------------Begin neu -----------------------------------
                    Dim R_ok_Soll As Single
                    Dim R_ok_Wert As Single
                    R_ok_Wert = (1 / .UWert) - .RSI - .RSE
                    Select Case .Nutzungsart
                        Case 0
                            R_ok_Soll = 1.2
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(R_ok_Wert, 2, , , ).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(R_ok_Soll, 2, , , ).ToString
                            If R_ok_Wert >= R_ok_Soll Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If
                        Case 1, 2, 3, 4
                            R_ok_Soll = 0.9
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(R_ok_Wert, 2, , , ).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(R_ok_Soll, 2, , , ).ToString
                            If R_ok_Wert >= R_ok_Soll Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If

                    End Select
                Else
                    ' When UWert is not positive, 1/UWert cannot be formed, so all three texts get
                    ' a dash instead.
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If '----------------------------------------------------Ende neu -----------------------------------
            End If
        End With
    End Sub

End Class
