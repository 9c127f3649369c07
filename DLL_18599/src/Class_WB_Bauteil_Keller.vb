' Computes the heat-loss figures for one ground-contact component held in DLL_Bauteil, using the
' regulation code in DLL_Energieeinsparverordnung and the per-area add-on DLL_UWB. Berechnung
' first resets the derived fields and maps the use code (Nutzungsart) to a label and a zone
' position. It then fixes the surface resistances and the U-value and calls Berechnung_Fx for the
' factor FX. From these it derives the actual and reference UA products, the two checks against
' fixed limits and a zone cooling temperature. The caller must set the three public fields before
' calling Berechnung; the results are written back into DLL_Bauteil.
Imports System.Math
Imports DLL_Structure.Class_Structure

Public Class Class_WB_Bauteil_Keller
    Public Konstante As VarKonstante 'Konstanten

    ''' <summary>
    ''' Component record that Berechnung both reads and overwrites: the inputs (area, deduction,
    ''' U-value, use code, slab measures) and every derived field live here.
    ''' </summary>
    Public DLL_Bauteil As VarBT

    ''' <summary>
    ''' U-value add-on per square metre of net area, added to the component's own U-value in the
    ''' *_UWB results; for the reference values the fixed 0.05 is used instead.
    ''' </summary>
    Public DLL_UWB As Single

    ''' <summary>
    ''' Regulation code; in Berechnung 5, 6, 8, 10 and 12 share one label table and 14 has its own,
    ''' and Berechnung_Fx keys its factor tables on the same code.
    ''' </summary>
    Public DLL_Energieeinsparverordnung As Integer

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Recomputes all derived fields of DLL_Bauteil in a fixed order: labels, resistances and
    ''' U-value first, because Berechnung_Fx and every UA product further down read them.
    ''' </summary>
    Public Sub Berechnung()
        With Me.DLL_Bauteil
            ' The derived fields are zeroed or blanked up front, so an inactive or unnamed
            ' component ends with empty results instead of values left from an earlier call;
            ' fields not listed here (zone position, check texts) keep their old values when no
            ' branch below sets them.
            .UA = 0
            .UA_UWB = 0
            .FX = 0
            .FXUA = 0
            .FXUA_UWB = 0
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            .RSI = 0
            .RSE = 0
            .UWert_Referenz = 0
            .UA_Referenz = 0
            .UA_UWB_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0
            .UWB = 0
            .UWB_Referenz = 0
            .Zone_Temp_Kuehlung = 0

            ' Only active components with a non-empty name are computed; all others stop after the
            ' reset above.
            If .Aktiv = True And .Bezeichnung <> "" Then

                ' If either slab measure is zero, both are replaced by the net area and the
                ' perimeter and written back into the record, so the next call keeps them; e.g.
                ' Flaeche 120, Abzugsflaeche 20, Umfang 40 gives slab area 100 and perimeter 40.
                If .Bodenplattenmass_Flaeche * .Bodenplattenmass_Umfang = 0 Then
                    .Bodenplattenmass_Flaeche = .Flaeche - .Abzugsflaeche
                    .Bodenplattenmass_Umfang = .Umfang
                End If

                'Hilfsvariablen
                Dim U_Schablone As Single, U_WB_Gesamt_Schablone As Single
                ' Reused for the minimum-protection check: 1/U minus both surface resistances.
                Dim R_Wert As Single

                'Kategorien ohne erdberührte Bauteile entfernen
                Select Case DLL_Energieeinsparverordnung
                    ' The use code sets the label text from application settings and the zone
                    ' position; codes 0 to 4 are handled here, and a regulation code not listed in
                    ' either branch leaves the label empty and the zone position unchanged.
                    Case 5, 6, 8, 10, 12 'EnEV 2009
                        ' Codes 5 and 6 are folded onto 1 and 3 in the stored record, so for these
                        ' regulation codes the later branches and Berechnung_Fx never see 5 or 6.
                        If .Nutzungsart = 5 Then .Nutzungsart = 1
                        If .Nutzungsart = 6 Then .Nutzungsart = 3
                        Select Case .Nutzungsart
                            Case 0
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_1
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Aussenluft_unter_Erdreich
                            Case 1
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            Case 2
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_3
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            Case 3
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_4
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            Case 4
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_5
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            ' Any other use code leaves the label empty and the zone position as
                            ' it was.
                            Case Else

                        End Select
                    ' For code 14 the use codes 0 to 6 each get their own label; 0 is placed
                    ' against outside air, all others under ground against room air.
                    Case 14 '2023
                        Select Case .Nutzungsart
                            Case 0
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_1
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Aussenluft_unter_Erdreich
                            Case 1
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_2
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            Case 2
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_3
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            Case 3
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_4
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            Case 4
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_5
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            Case 5
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_6
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            Case 6
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_7
                                .Zone_Bauteillage = Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                            Case Else

                        End Select
                End Select

                ' Without layer data the surface resistances are fixed by use code: 0.13 inside
                ' and 0 outside for code 0, 0.17 on both sides for codes 1 to 6; any other code
                ' keeps the zeros from the reset.
                If .Bauteilaufbauten = Enum_Bauteilaufbauten.ohne_Schichten Then
                    Select Case .Nutzungsart
                        Case 0 'Kellerwand zu Aussenluft
                            .RSI = 0.13
                            .RSE = 0
                        Case 1, 2, 3, 4, 5, 6 'Keller- bzw. Gartenwand zu Erdreich
                            .RSI = 0.17
                            .RSE = 0.17
                    End Select
                Else
                    ' With layer data both resistances and, below, the U-value come from the
                    ' layered build-up, overriding whatever was entered directly.
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If

                ' Without layers the entered UWert is used as is; this must be settled before the
                ' factor call, which takes UWert, RSI and RSE as inputs.
                If .Bauteilaufbauten = Enum_Bauteilaufbauten.ohne_Schichten Then
                    'Übernahme
                Else
                    .UWert = .UWert_Bauteilaufbauten
                End If

                '####################################################################################
                '################################ FX-Wert ###########################################
                '####################################################################################
                .FX = Berechnung_Fx(DLL_Energieeinsparverordnung, .Nutzungsart, .UWert, .RSI, .RSE, .Bodenplattenmass_Umfang, .Bodenplattenmass_Flaeche, .Waermedurchlasswiderstand_Randdaemmung, .Waermedurchlasswiderstand_erdberuehrter_Waende)
                'Opak
                Select Case .Opak
                    ' Only the two known values get a label; any other value leaves Opak_Lang
                    ' empty from the reset.
                    Case Enum_BT_Opak.Nein
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                    Case Enum_BT_Opak.Ja
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Ja
                End Select
                'Raumzuordnung
                Select Case .Zone_Bauteillage
                    ' The zone text joins Zone1 with "A" for outside air, "U" for the slab case,
                    ' or Zone2 for the wall case; other positions leave Zone_Bauteillage_Lang as
                    ' it was.
                    Case Class_Zone.Enum_Zone_Bauteillage.Aussenluft_unter_Erdreich
                        .Zone_Bauteillage_Lang = .Zone1 & " / A"
                    Case Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Waende
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte
                        .Zone_Bauteillage_Lang = .Zone1 & " / U"
                    Case Else
                End Select

                '########################### XML-Export ############################
                .Himmelsrichtung_XML = "HOR"
                ' The XML medium follows the zone position: outside air gives "Aussenluft", both
                ' under-ground room-air positions give "Raumluft"; others keep the previous text.
                Select Case .Zone_Bauteillage
                    Case Class_Zone.Enum_Zone_Bauteillage.Aussenluft_unter_Erdreich
                        .Medium_XML = "Aussenluft"
                    Case Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Bodenplatte, Class_Zone.Enum_Zone_Bauteillage.Raumluft_unter_Erdreich_Waende
                        .Medium_XML = "Raumluft"
                    Case Else
                End Select
                ' These flags are always written as the text "false" for this component type, as
                ' is the fixed orientation "HOR" above.
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"
                '########################### XML-Export ############################

                'Transmissionswärmeverlust
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                ' Adds DLL_UWB per square metre; with DLL_UWB 0.05 and net area 40 the add-on is
                ' 2, so UA_UWB is 14 in the example above.
                .UA_UWB = .UA + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB

                'Reduzierter Transmissionswärmeverlust
                .FXUA = .UA * .FX

                ' Here the factor scales both parts: (12 + 2) times FX 0.6 gives 8.4.
                .FXUA_UWB = ((.Flaeche - .Abzugsflaeche) * .UWert + (.Flaeche - .Abzugsflaeche) * DLL_UWB) * .FX

                ' Here only the component part is scaled and the add-on is kept in full: 12 times
                ' 0.6 plus 2 gives 9.2, so this value is never below FXUA_UWB when FX is at most
                ' 1.
                .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                'Referenzbauteile
                Select Case .Nutzungsart
                    ' Reference U-value by use code: 0.35 for codes 0, 1, 2 and 5, the component's
                    ' own U-value for 3, 4 and 6, and 0 from the reset for any other code.
                    Case 0 'Kellerwand zu Aussen
                        .UWert_Referenz = 0.35
                    Case 1, 2, 5 'Kellerwand zu unkonditioniertem Erdreich
                        .UWert_Referenz = 0.35
                    ' For these codes the reference equals the actual value, so UA_Referenz
                    ' matches UA.
                    Case 3, 4, 6 'Kellerwand zu konditioniertem Erdreich
                        .UWert_Referenz = .UWert
                End Select

                ' Fixed add-on per square metre used for the reference results instead of DLL_UWB.
                U_WB_Gesamt_Schablone = 0.05

                ' Reference products mirror the actual ones line by line, swapping UWert for
                ' UWert_Referenz and DLL_UWB for the fixed 0.05; e.g. net area 40 gives
                ' UA_Referenz 14 and UWB_Referenz 2.
                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz

                .UA_UWB_Referenz = .UA_Referenz + (.Flaeche - .Abzugsflaeche) * U_WB_Gesamt_Schablone

                .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * U_WB_Gesamt_Schablone

                'Referenzwert Reduzierter Transmissionswärmeverlust
                .FXUA_Referenz = .UA_Referenz * .FX

                ' Factor applied to both parts, like FXUA_UWB.
                .FXUA_UWB_Referenz = ((.Flaeche - .Abzugsflaeche) * .UWert_Referenz + (.Flaeche - .Abzugsflaeche) * U_WB_Gesamt_Schablone) * .FX

                ' Factor applied only to the component part, like FXUA_UWB_EnEV.
                .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX + (.Flaeche - .Abzugsflaeche) * U_WB_Gesamt_Schablone

                'Bauteilverfahren
                Select Case .Bauteilverfahren
                    ' Code 0 shows only the actual U-value; 51, 52 and 54 are checked against 0.3
                    ' and 53 against 0.5, the limit counting as met when equal. Any other code
                    ' leaves the three text fields as they were, since the reset does not clear
                    ' them.
                    Case 0
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"

                    ' Example: UWert 0.28 is at most 0.3, so the result is "erfüllt"; 0.31 gives
                    ' "nicht erfüllt".
                    Case 51, 52, 54
                        U_Schablone = 0.3

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Schablone, 2).ToString

                        If .UWert <= U_Schablone Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    ' The same check with the looser limit 0.5, so UWert 0.45 passes here but
                    ' would fail under 51, 52 or 54.
                    Case 53
                        U_Schablone = 0.5

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(U_Schablone, 2).ToString

                        If .UWert <= U_Schablone Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select

                'Mindestwärmeverlust
                'R-Wert
                If .UWert > 0 Then
                    ' Example: UWert 0.5 with RSI 0.13 and RSE 0 gives 2 minus 0.13, that is 1.87.
                    ' The U-value must be above zero, which the enclosing test ensures, before
                    ' dividing.
                    R_Wert = 1 / .UWert - .RSI - .RSE

                    Select Case .Nutzungsart

                        ' For use code 0 the required R is 1.2, so the 1.87 above passes;
                        ' U_Schablone holds the required R here, not a U-value.
                        Case 0
                            U_Schablone = 1.2

                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(R_Wert, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(U_Schablone, 2).ToString

                            If R_Wert >= U_Schablone Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If

                        ' Codes 1, 2 and 5 require R of at least 0.9; e.g. UWert 0.8 with 0.17 on
                        ' both sides gives 1.25 minus 0.34, that is 0.91, which passes.
                        Case 1, 2, 5
                            U_Schablone = 0.9

                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(R_Wert, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(U_Schablone, 2).ToString

                            If R_Wert >= U_Schablone Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If

                        ' Codes 3, 4 and 6 carry no requirement and report it as text; any other
                        ' use code leaves the three fields unchanged.
                        Case 3, 4, 6
                            .Mindestwaermeschutz_RWert_Ist = "-"
                            .Mindestwaermeschutz_RWert_Soll = "-"
                            .Mindestwaermeschutz_Bewertung = "Keine Anforderung"

                    End Select
                Else
                    ' With a U-value of zero or less no R can be formed, so all three fields show
                    ' "-".
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If

                'Kühlung
                Select Case .Nutzungsart
                    ' The cooling temperature is set only for use codes 0 to 6: 21 when the
                    ' U-value is at least 1, otherwise 18.
                    Case 0, 1, 2, 3, 4, 5, 6
                        ' 1/UWert is at most 1 exactly when UWert is 1 or more, or negative; e.g.
                        ' 1.2 gives 21, 0.4 gives 18, and a U-value of 0 gives positive infinity
                        ' for Single division and therefore 18.
                        If 1 / .UWert <= 1 Then
                            .Zone_Temp_Kuehlung = 21
                        Else
                            .Zone_Temp_Kuehlung = 18
                        End If
                End Select

            End If

        End With
    End Sub

    ''' <summary>
    ''' Looks up the factor FX from tables keyed on regulation code, use code, the ratio B of slab
    ''' area to half the perimeter, and the layer resistance R. Within each Select Case the first
    ''' matching Case wins, so a value on a shared bound such as 5, 8 or 1 goes to the lower range.
    ''' Returns 0 when a main measure is missing or no table row matches.
    ''' </summary>
    Function Berechnung_Fx(ByVal Energiegesetz As Integer,
                           ByVal Nutzungsart As Integer,
                           ByVal UWert As Single,
                           ByVal RSI As Single,
                           ByVal RSE As Single,
                           ByVal Bodenplattenmass_Umfang As Single,
                           ByVal Bodenplattenmass_Flaeche As Single,
                           ByVal Widerstand_Randdaemmung As Integer,
                           ByVal Widerstand_erdberuehrte_Wand As Integer) As Single


        'Überprüfung Bauteilhauptmaße
        If Bodenplattenmass_Umfang > 0 And UWert > 0 And Bodenplattenmass_Flaeche > 0 Then

            'Hilfsvariablen
            Dim B As Single, R As Single, F As Single, F_E As Single

            'Berechnung
            B = (Bodenplattenmass_Flaeche / (0.5 * Bodenplattenmass_Umfang))
            ' R excludes the surface resistances; e.g. UWert 0.4 with 0.17 on both sides gives 2.5
            ' minus 0.34, that is 2.16. A large U-value can make R negative, which then falls into
            ' the lowest R row.
            R = 1 / UWert - RSI - RSE
            F = 0
            ' Factor used in every code 14 table when R is 0.5 or less, whatever the other inputs.
            F_E = 0.8

            '##############################################################################
            Select Case Energiegesetz
                ' Codes 4, 5 and 6 use coarse tables; B below 5, 5 to 10 and above 10 together
                ' cover every value, and use codes 5 and 6 match no row here, so they return 0.
                Case 4, 5, 6 '+ EnEV 2013
                    Select Case Nutzungsart
                        ' For use code 0 all three B rows are equal, so only R matters: 0.4 up to
                        ' R 1, 0.6 above.
                        Case 0
                            Select Case B
                                Case Is < 5
                                    Select Case R
                                        Case Is <= 1
                                            F = 0.4
                                        Case Is > 1
                                            F = 0.6
                                    End Select

                                Case 5 To 10
                                    Select Case R
                                        Case Is <= 1
                                            F = 0.4
                                        Case Is > 1
                                            F = 0.6
                                    End Select

                                Case Is > 10
                                    Select Case R
                                        Case Is <= 1
                                            F = 0.4
                                        Case Is > 1
                                            F = 0.6
                                    End Select
                            End Select

                        ' Use codes 1 and 3 depend on B alone: e.g. B 5 hits "5 To 10" and gives
                        ' 0.65.
                        Case 1, 3 'Bodenplatte
                            Select Case B
                                Case Is < 5
                                    F = 0.7
                                Case 5 To 10
                                    F = 0.65
                                Case Is > 10
                                    F = 0.55
                            End Select

                        ' Use codes 2 and 4 follow the same B rows with lower factors: 0.55, 0.5
                        ' and 0.45.
                        Case 2, 4 'Bodenplatte mit Randdämmung
                            Select Case B
                                Case Is < 5
                                    F = 0.55
                                Case 5 To 10
                                    F = 0.5
                                Case Is > 10
                                    F = 0.45
                            End Select

                    End Select
                ' Codes 8, 10 and 12 split B at 5, 7.5 and 10 and R at 0.3, 1 and 3; use codes 5
                ' and 6 match no row here and return 0.
                Case 8, 10, 12 'EnEV2009
                    Select Case Nutzungsart
                        Case 0 'Kellerwand
                            Select Case B
                                Case Is < 5
                                    Select Case R
                                        ' R exactly 0.3 stops at this first row, and R exactly 1
                                        ' falls into "0.3 To 1"; for use code 0 every B row holds
                                        ' the same four factors.
                                        Case Is <= 0.3
                                            F = 0.35
                                        Case 0.3 To 1
                                            F = 0.55
                                        Case 1 To 3
                                            F = 0.65
                                        Case Is > 3
                                            F = 0.75
                                    End Select
                                Case 5 To 7.5
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.35
                                        Case 0.3 To 1
                                            F = 0.55
                                        Case 1 To 3
                                            F = 0.65
                                        Case Is > 3
                                            F = 0.75
                                    End Select
                                Case 7.5 To 10
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.35
                                        Case 0.3 To 1
                                            F = 0.55
                                        Case 1 To 3
                                            F = 0.65
                                        Case Is > 3
                                            F = 0.75
                                    End Select
                                Case Is > 10
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.35
                                        Case 0.3 To 1
                                            F = 0.55
                                        Case 1 To 3
                                            F = 0.65
                                        Case Is > 3
                                            F = 0.75
                                    End Select
                            End Select

                        ' Example: B 6 and R 2.16 take "5 To 7.5" and "1 To 3", giving 0.8.
                        Case 1, 3 'Bodenplatte
                            Select Case B
                                Case Is < 5
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.45
                                        Case 0.3 To 1
                                            F = 0.75
                                        Case 1 To 3
                                            F = 0.8
                                        Case Is > 3
                                            F = 0.85
                                    End Select
                                Case 5 To 7.5
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.4
                                        Case 0.3 To 1
                                            F = 0.7
                                        Case 1 To 3
                                            F = 0.8
                                        Case Is > 3
                                            F = 0.85
                                    End Select
                                Case 7.5 To 10
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.35
                                        Case 0.3 To 1
                                            F = 0.65
                                        Case 1 To 3
                                            F = 0.75
                                        Case Is > 3
                                            F = 0.8
                                    End Select
                                Case Is > 10
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.3
                                        Case 0.3 To 1
                                            F = 0.6
                                        Case 1 To 3
                                            F = 0.7
                                        Case Is > 3
                                            F = 0.75
                                    End Select
                            End Select

                        ' Same grid as above with factors at or below those of use codes 1 and 3
                        ' in each cell.
                        Case 2, 4 'Bodenplatte mit Randdämmung
                            Select Case B
                                Case Is < 5
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.35
                                        Case 0.3 To 1
                                            F = 0.65
                                        Case 1 To 3
                                            F = 0.75
                                        Case Is > 3
                                            F = 0.8
                                    End Select
                                Case 5 To 7.5
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.35
                                        Case 0.3 To 1
                                            F = 0.6
                                        Case 1 To 3
                                            F = 0.7
                                        Case Is > 3
                                            F = 0.8
                                    End Select
                                Case 7.5 To 10
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.3
                                        Case 0.3 To 1
                                            F = 0.55
                                        Case 1 To 3
                                            F = 0.65
                                        Case Is > 3
                                            F = 0.75
                                    End Select
                                Case Is > 10
                                    Select Case R
                                        Case Is <= 0.3
                                            F = 0.25
                                        Case 0.3 To 1
                                            F = 0.5
                                        Case 1 To 3
                                            F = 0.65
                                        Case Is > 3
                                            F = 0.7
                                    End Select
                            End Select
                    End Select

                ' Code 14 splits B at 4, 8, 16 and 32 and R at 0.5, 1.5 and 2.5, and adds rows for
                ' use codes 5 and 6.
                Case 14 '2023

                    Select Case Nutzungsart
                        Case 0 'Kellerwand Aussenluft

                            Select Case B
                                ' For use code 0 the factor falls as B grows and rises with R;
                                ' e.g. B 10 and R 2 give 0.35.
                                Case Is < 4
                                    Select Case R
                                        Case Is <= 0.5
                                            ' R of 0.5 or less takes F_E, 0.8, in this and every
                                            ' other code 14 row.
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.45
                                        Case 1.5 To 2.5
                                            F = 0.5
                                        Case Is > 2.5
                                            F = 0.55
                                    End Select

                                Case 4 To 8
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.35
                                        Case 1.5 To 2.5
                                            F = 0.45
                                        Case Is > 2.5
                                            F = 0.5
                                    End Select

                                Case 8 To 16
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.25
                                        Case 1.5 To 2.5
                                            F = 0.35
                                        Case Is > 2.5
                                            F = 0.45
                                    End Select

                                Case 16 To 32
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.15
                                        Case 1.5 To 2.5
                                            F = 0.25
                                        Case Is > 2.5
                                            F = 0.3
                                    End Select

                                Case Is > 32
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.15
                                        Case 1.5 To 2.5
                                            F = 0.2
                                        Case Is > 2.5
                                            F = 0.25
                                    End Select
                            End Select

                        ' Worked case: slab area 100, perimeter 40 gives B 100 / 20 = 5, row "4 To
                        ' 8"; UWert 0.4 with 0.17 on both sides gives R 2.16, row "1.5 To 2.5", so
                        ' F is 0.75.
                        Case 1, 3 'Bodenplatte ohne Randdämmung

                            Select Case B
                                Case Is < 4
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.75
                                        Case 1.5 To 2.5
                                            F = 0.8
                                        Case Is > 2.5
                                            ' Above R 2.5 the factor equals the one for 1.5 to 2.5
                                            ' in this row.
                                            F = 0.8
                                    End Select

                                Case 4 To 8
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.65
                                        Case 1.5 To 2.5
                                            F = 0.75
                                        Case Is > 2.5
                                            F = 0.75
                                    End Select

                                Case 8 To 16
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.55
                                        Case 1.5 To 2.5
                                            F = 0.65
                                        Case Is > 2.5
                                            F = 0.7
                                    End Select

                                Case 16 To 32
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.5
                                        Case 1.5 To 2.5
                                            F = 0.55
                                        Case Is > 2.5
                                            F = 0.6
                                    End Select

                                Case Is > 32
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.4
                                        Case 1.5 To 2.5
                                            F = 0.5
                                        Case Is > 2.5
                                            F = 0.55
                                    End Select
                            End Select

                        ' Use codes 5 and 6 have their own rows here only; under the other
                        ' regulation codes Berechnung has already mapped them to 1 and 3.
                        Case 5, 6 'Bodenplatte mit Randdämmung

                            Select Case B
                                Case Is < 4
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.6
                                        Case 1.5 To 2.5
                                            F = 0.7
                                        Case Is > 2.5
                                            F = 0.75
                                    End Select

                                Case 4 To 8
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.5
                                        Case 1.5 To 2.5
                                            F = 0.6
                                        Case Is > 2.5
                                            F = 0.7
                                    End Select

                                Case 8 To 16
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.45
                                        Case 1.5 To 2.5
                                            F = 0.55
                                        Case Is > 2.5
                                            F = 0.6
                                    End Select

                                Case 16 To 32
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.35
                                        Case 1.5 To 2.5
                                            F = 0.45
                                        Case Is > 2.5
                                            F = 0.5
                                    End Select

                                Case Is > 32
                                    Select Case R
                                        Case Is <= 0.5
                                            F = F_E
                                        Case 0.5 To 1.5
                                            F = 0.35
                                        Case 1.5 To 2.5
                                            F = 0.45
                                        Case Is > 2.5
                                            F = 0.5
                                    End Select
                            End Select

                        ' Use codes 2 and 4 add a third key, Widerstand_Randdaemmung, which must
                        ' be 0, 1 or 2; any other value leaves F at 0.
                        Case 2, 4 'Bodenplatte mit Randdämmung
                            Select Case B
                                Case Is < 4
                                    ' Within each B row a higher Widerstand_Randdaemmung gives the
                                    ' same or a higher factor; e.g. B 3 and R 1 give 0.55, 0.65
                                    ' and 0.7 for values 0, 1 and 2.
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.55
                                                Case 1.5 To 2.5
                                                    F = 0.55
                                                Case Is > 2.5
                                                    F = 0.5
                                            End Select
                                        Case 1
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.65
                                                Case 1.5 To 2.5
                                                    F = 0.6
                                                Case Is > 2.5
                                                    F = 0.6
                                            End Select
                                        Case 2
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.7
                                                Case 1.5 To 2.5
                                                    F = 0.65
                                                Case Is > 2.5
                                                    F = 0.65
                                            End Select
                                    End Select

                                Case 4 To 8
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.5
                                                Case 1.5 To 2.5
                                                    F = 0.5
                                                Case Is > 2.5
                                                    F = 0.45
                                            End Select
                                        Case 1
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.55
                                                Case 1.5 To 2.5
                                                    F = 0.55
                                                Case Is > 2.5
                                                    F = 0.55
                                            End Select
                                        Case 2
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.6
                                                Case 1.5 To 2.5
                                                    F = 0.6
                                                Case Is > 2.5
                                                    F = 0.6
                                            End Select
                                    End Select

                                Case 8 To 16
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.4
                                                Case 1.5 To 2.5
                                                    F = 0.4
                                                Case Is > 2.5
                                                    F = 0.4
                                            End Select
                                        Case 1
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.5
                                                Case 1.5 To 2.5
                                                    F = 0.5
                                                Case Is > 2.5
                                                    F = 0.5
                                            End Select
                                        Case 2
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.55
                                                Case 1.5 To 2.5
                                                    F = 0.55
                                                Case Is > 2.5
                                                    F = 0.55
                                            End Select
                                    End Select

                                Case 16 To 32
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.35
                                                Case 1.5 To 2.5
                                                    F = 0.35
                                                Case Is > 2.5
                                                    F = 0.35
                                            End Select
                                        Case 1
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.45
                                                Case 1.5 To 2.5
                                                    F = 0.45
                                                Case Is > 2.5
                                                    F = 0.45
                                            End Select
                                        Case 2
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.5
                                                Case 1.5 To 2.5
                                                    F = 0.5
                                                Case Is > 2.5
                                                    F = 0.5
                                            End Select
                                    End Select

                                Case Is > 32
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.35
                                                Case 1.5 To 2.5
                                                    F = 0.3
                                                Case Is > 2.5
                                                    F = 0.3
                                            End Select
                                        Case 1
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.4
                                                Case 1.5 To 2.5
                                                    F = 0.4
                                                Case Is > 2.5
                                                    F = 0.4
                                            End Select
                                        Case 2
                                            Select Case R
                                                Case Is <= 0.5
                                                    F = F_E
                                                Case 0.5 To 1.5
                                                    F = 0.5
                                                Case 1.5 To 2.5
                                                    F = 0.45
                                                Case Is > 2.5
                                                    F = 0.45
                                            End Select
                                    End Select
                            End Select
                    End Select

            End Select

            ' F starts at 0, so a regulation code outside 4, 5, 6, 8, 10, 12 and 14, or a use code
            ' without a row, returns 0 and zeroes every FX product in Berechnung.
            Berechnung_Fx = F

        Else
            ' Reached when the perimeter, the U-value or the slab area is zero or negative; this
            ' guard also keeps the divisions for B and R above from running on zero.
            Berechnung_Fx = 0
        End If


    End Function

End Class
