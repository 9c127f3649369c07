''' <summary>
''' Works on one floor slab on the ground, held in DLL_Bauteil. It derives the temperature
''' correction factor, the actual and reference heat-loss values, the U-value and minimum-protection
''' checks and the cooling zone temperature. All results are written back into DLL_Bauteil.
''' </summary>
Public Class Class_WB_Bauteil_Sohle

    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Berechnung reaches this record only through one With block, so every member reference inside
    ''' that method reads from and writes to this record directly. Inputs such as Flaeche, UWert and
    ''' Nutzungsart sit next to the results computed from them.
    ''' </summary>
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT

    ''' <summary>
    ''' Thermal-bridge surcharge per m² applied to the actual values; the reference values use a
    ''' fixed 0.05 instead.
    ''' </summary>
    Public DLL_UWB As Single
    ''' <summary>
    ''' Version code that selects labels and factor tables; 4, 5, 6, 8, 10, 12 and 14 are
    ''' recognized. Any other code leaves Nutzungsart_Lang empty and gives a factor of 0.
    ''' </summary>
    Public DLL_Energieeinsparverordnung As Integer


    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Recomputes all results of DLL_Bauteil, so DLL_Bauteil, DLL_UWB and
    ''' DLL_Energieeinsparverordnung must be set before the call. A second run is not a pure repeat:
    ''' the first run may already have overwritten the slab dimensions, RSI, RSE and
    ''' UWert.
    ''' </summary>
    Public Sub Berechnung()
        ' Scratch value reused for three different thresholds; see the note at the U-value check.
        Dim dummy_A As Single

        '####################################################################
        '# BauteilClass löschen
        '####################################################################
        With DLL_Bauteil

            ' Only the values listed here are reset. Zone_Bauteillage, Zone_Bauteillage_Lang, the
            ' XML fields, the Bauteilverfahren fields and the Mindestwaermeschutz fields are not
            ' reset. An inactive or unnamed component, or a code that no branch below matches,
            ' keeps whatever those fields held before.
            .UA = 0
            ' The totals restart at 0 on every run. A component that was active in an earlier run
            ' and is now inactive or unnamed therefore reports no losses instead of its old
            ' figures.
            .UA_UWB = 0
            .FX = 0
            .FXUA = 0
            .FXUA_UWB = 0
            ' No later step writes the orientation labels or Opak_Lang, so after any run they stay
            ' empty for a slab, active or not.
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            ' RSI and RSE start at 0, so an inactive component reports no surface resistances. For
            ' an active one both are set again further down before Berechnung_Fx and the
            ' minimum-protection check read them.
            .RSI = 0
            .RSE = 0
            ' An active component always gets the fixed 0.35 again further down. Only a skipped
            ' component shows 0 here.
            .UWert_Referenz = 0
            .UA_Referenz = 0
            .UA_UWB_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0
            ' The two EnEV variants are zeroed along with the other totals, so a skipped component
            ' shows 0 in every loss figure, including the ones that add the thermal-bridge term
            ' without FX.
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0
            .UWB = 0
            .UWB_Referenz = 0
            .Zone_Temp_Kuehlung = 0


            ' Components that are inactive or have no name keep the zeroed results above and skip
            ' all further steps.
            If .Aktiv = True And .Bezeichnung <> "" Then


                ' If either slab dimension is zero the product is zero, and both are replaced: the
                ' area by the net area and the perimeter by the component perimeter. The
                ' replacement is written back to the component. Later runs therefore treat it as
                ' entered data and do not recompute it if Flaeche or Abzugsflaeche change. If
                ' Umfang is zero as well, Berechnung_Fx still gets a zero perimeter and returns 0.
                If .Bodenplattenmass_Flaeche * .Bodenplattenmass_Umfang = 0 Then
                    ' This is the same Flaeche minus Abzugsflaeche that every loss total below
                    ' uses, so by default the slab measure for B' and the loss area agree.
                    ' Example: Flaeche 120 and Abzugsflaeche 20 give Bodenplattenmass_Flaeche 100.
                    .Bodenplattenmass_Flaeche = .Flaeche - .Abzugsflaeche
                    ' Example: with the 100 m² above and Umfang 40, Berechnung_Fx later gets B' =
                    ' 100 / (0.5 × 40) = 5.
                    .Bodenplattenmass_Umfang = .Umfang
                End If


                ' Versions 4 to 12 share one label set numbered 1 to 7. Version 14 has its own
                ' set, with an eighth entry for Nutzungsart 7. Every branch sets Zone_Bauteillage
                ' to 1. A Nutzungsart outside the listed cases leaves the label empty and
                ' Zone_Bauteillage unchanged.
                Dim Nutzungsart_Berechnung As Integer = .Nutzungsart
                ' The version code comes from the class field, not from the component. All
                ' components computed through one instance therefore get the same label set and
                ' the same factor tables.
                Select Case DLL_Energieeinsparverordnung
                    Case 4, 5, 6, 8, 10, 12

                        ' The mapping applies to a local copy only; the Nutzungsart stored in
                        ' DLL_Bauteil keeps 7, so a later run under version 14 still finds it.
                        ' Versions 4 to 12 have no factor table for 7, so without this
                        ' mapping Berechnung_Fx would return 0 for it.
                        If Nutzungsart_Berechnung = 7 Then
                            Nutzungsart_Berechnung = 0
                        End If
                        ' Case 6 is the only branch in either version group that writes
                        ' Bezeichnungszusatz. Every other Nutzungsart keeps the empty suffix set
                        ' at the top.
                        Select Case Nutzungsart_Berechnung
                            Case 0
                                ' Labels come from application settings, so their wording can
                                ' change without touching this code. Only the setting chosen for
                                ' each Nutzungsart is fixed here, and in this group its index is
                                ' one above the Nutzungsart.
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_1
                                .Zone_Bauteillage = 1
                            Case 1
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2
                                .Zone_Bauteillage = 1
                            Case 2
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_3
                                .Zone_Bauteillage = 1
                            Case 3
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_4
                                .Zone_Bauteillage = 1
                            Case 4
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_5
                                .Zone_Bauteillage = 1
                            Case 5
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_6
                                .Zone_Bauteillage = 1
                            Case 6  '###Wintergarten
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_7
                                ' The winter-garden number is appended to the name suffix; a value
                                ' of 2 gives " [WG 2]".
                                .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                                .Zone_Bauteillage = 1
                        End Select


                    ' Version 14 switches on the stored Nutzungsart rather than the mapped copy.
                    ' Code 7 therefore reaches its own label here and, in Berechnung_Fx, its own
                    ' factor table instead of being handled as 0.
                    Case 14
                        Select Case .Nutzungsart
                            Case 0
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_1
                                .Zone_Bauteillage = 1
                            Case 1
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_2
                                .Zone_Bauteillage = 1
                            Case 2
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_3
                                .Zone_Bauteillage = 1
                            Case 3
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_4
                                .Zone_Bauteillage = 1
                            Case 4
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_5
                                .Zone_Bauteillage = 1
                            Case 5
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_6
                                .Zone_Bauteillage = 1
                            Case 6  '###Wintergarten
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_7
                                .Bezeichnungszusatz = " [WG " & .Wintergarten & "]"
                                .Zone_Bauteillage = 1
                            Case 7  '### keine Anforderung
                                ' Nutzungsart 7 gets a label of its own only under version 14.
                                ' Under versions 4 to 12 it is mapped to 0 and so shows the
                                ' Nutzungsart 0 label.
                                .Nutzungsart_Lang = My.Settings.Beschriftung_Sohle_Nutzung_2023_8
                                .Zone_Bauteillage = 1
                        End Select

                End Select


                ' Without layer build-ups, RSI 0.17 and RSE 0 apply, so no outside surface
                ' resistance is counted for the slab. RSI, RSE and UWert have to be settled before
                ' Berechnung_Fx, which derives R from all three.
                If .Bauteilaufbauten = 0 Then
                    .RSI = 0.17
                    .RSE = 0
                Else
                    ' With build-ups, the surface resistances stored with them replace the 0.17
                    ' and 0 defaults. Both the R used for the factor tables and the
                    ' minimum-protection R then subtract these values.
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If


                ' UWert is overwritten in the component itself. If Bauteilaufbauten is later set
                ' back to 0, the next run therefore starts from the build-up U-value last copied
                ' here, not from a value entered before the build-ups existed.
                If .Bauteilaufbauten = 0 Then
                    ' Nothing : Manuell
                Else
                    ' With layer build-ups, their U-value replaces any entered value. Without
                    ' them, the entered UWert is used unchanged.
                    .UWert = .UWert_Bauteilaufbauten
                End If


                'Berechnung des Temperatur-Korrektur-Faktors
                .FX = Berechnung_Fx(DLL_Energieeinsparverordnung,
                                    Nutzungsart_Berechnung, .UWert, .RSI, .RSE, .Bodenplattenmass_Umfang, .Bodenplattenmass_Flaeche,
                                    .Waermedurchlasswiderstand_Randdaemmung, .Waermedurchlasswiderstand_erdberuehrter_Waende)

                '-----------------------------------------------------------
                'Zonen Bauteilverzeichnis - Lagebezeichnung
                '-----------------------------------------------------------
                Select Case .Zone_Bauteillage
                    ' All Nutzungsart branches above set 1, so the label normally ends in " / A".
                    ' Cases 2 and 3 are reached only if Zone_Bauteillage already held those values
                    ' and no branch matched. Any other value leaves Zone_Bauteillage_Lang as it
                    ' was.
                    Case 1
                        ' Zone1 is concatenated as stored. If it is empty, the label begins with
                        ' the separator, as in " / A".
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & "A"
                    Case 2
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & .Zone2
                    Case 3
                        .Zone_Bauteillage_Lang = .Zone1 & " / " & "U"
                End Select
                ' Fixed for every slab: horizontal orientation and ground as the adjacent medium.
                .Himmelsrichtung_XML = "HOR"
                .Medium_XML = "Erdreich"
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"

                '############################################################################
                '#Berechnung
                '############################################################################
                'Berechnung prozessiert mit tatsächlichem U-Wert:
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                ' Net area is Flaeche minus Abzugsflaeche throughout. Example: 120 m² minus 20 m²,
                ' U 0.3 and DLL_UWB 0.05 give UA 30, UA_UWB 35 and UWB 5.
                .UA_UWB = .UA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
                ' UWB is the thermal-bridge share alone and always equals UA_UWB minus UA. In the
                ' example it is 100 × 0.05 = 5.
                .UWB = (.Flaeche - .Abzugsflaeche) * DLL_UWB
                ' FXUA reads UA from two lines up, so this line has to follow it. It scales only
                ' the U-value term: in the example, 30 × 0.5 = 15.
                .FXUA = .UA * .FX
                ' FX scales both the U-value term and the thermal-bridge term; with FX 0.5 the
                ' example gives 35 × 0.5 = 17.5.
                .FXUA_UWB = ((.Flaeche - .Abzugsflaeche) * .UWert + (.Flaeche - .Abzugsflaeche) * DLL_UWB) * .FX
                ' The EnEV variant scales only the U-value term and adds the thermal-bridge term
                ' unscaled: 30 × 0.5 + 5 = 20.
                .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX + (.Flaeche - .Abzugsflaeche) * DLL_UWB


                '###Referenzwert Berechnung
                .UWert_Referenz = 0.35
                ' Reference surcharge of 0.05 per m², paired with the fixed reference U-value
                ' 0.35. The reference uses the same FX as the actual values.
                dummy_A = 0.05
                ' Example with net area 100 m² and FX 0.5: UA_Referenz 35, UA_UWB_Referenz 40,
                ' UWB_Referenz 5, FXUA_Referenz 17.5, FXUA_UWB_Referenz 20 and
                ' FXUA_UWB_Referenz_EnEV 17.5 + 5 = 22.5.
                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                ' DLL_UWB never enters the reference values. The reference side always uses the
                ' 0.05 held in dummy_A, so changing the entered surcharge moves only the actual
                ' totals.
                .UA_UWB_Referenz = .UA_Referenz + (.Flaeche - .Abzugsflaeche) * dummy_A
                .UWB_Referenz = (.Flaeche - .Abzugsflaeche) * dummy_A
                ' FXUA_Referenz reuses UA_Referenz from two lines up and has to stay after that
                ' assignment.
                .FXUA_Referenz = (.UA_Referenz) * .FX
                .FXUA_UWB_Referenz = ((.Flaeche - .Abzugsflaeche) * .UWert_Referenz + (.Flaeche - .Abzugsflaeche) * dummy_A) * .FX
                ' FXUA_UWB_Referenz_EnEV minus FXUA_UWB_Referenz always equals UWB_Referenz × (1 −
                ' FX). In the example, 5 × 0.5 = 2.5, matching 22.5 − 20. With FX 0, only the
                ' surcharge term remains.
                .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX + (.Flaeche - .Abzugsflaeche) * dummy_A


                ' Method codes other than 0, 51, 52, 53 and 54 leave the three Bauteilverfahren
                ' fields as they were. FormatNumber follows the current culture, so the decimal
                ' separator in these strings depends on regional settings.
                Select Case .Bauteilverfahren
                    ' Code 0 applies no limit. The actual U-value is shown, while the target and
                    ' the verdict are a plain dash.
                    Case 0 ' ohne Verfahren

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"

                    ' The limit depends only on the code in Bauteilverfahren; Nutzungsart plays no
                    ' part in this check. Codes 51, 52 and 54 share the 0.3 limit.
                    Case 51, 52, 54 ' Mindestanforderungen EnEV 2014 3.1.1 für Außenbauteile ...

                        ' dummy_A is reused. Above it held the reference thermal-bridge surcharge
                        ' 0.05; here it takes the U-value limit, and further down 0.9 for the
                        ' minimum R-value. The reference block therefore has to run before this
                        ' Select Case. Moved after it, the reference values would be computed with
                        ' 0.3, 0.5 or 0.9.
                        dummy_A = 0.3

                        ' FormatNumber rounds for display only, while the check below compares the
                        ' unrounded Single. Example: U 0.304 shows as 0.30 yet fails the 0.3
                        ' limit.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(dummy_A, 2).ToString

                        ' The limit counts as met at equality: U 0.30 passes, 0.31 does not.
                        If .UWert <= dummy_A Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                    Case 53 ' 3.1.2 für Außenbauteile und Sonderfall Maße und Fläche

                        ' Code 53 uses the looser limit 0.5, again met at equality.
                        dummy_A = 0.5

                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(dummy_A, 2).ToString

                        ' A U-value between the two limits, such as 0.4, passes under code 53 but
                        ' fails under codes 51, 52 and 54.
                        If .UWert <= dummy_A Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If

                End Select


                ' dummy_RSI_RSE holds the resistance without surface terms that is tested against
                ' the minimum. dummy_RSI_RSE_ges holds the total 1 / U.
                Dim dummy_RSI_RSE As Single
                Dim dummy_RSI_RSE_ges As Single
                ' Without a positive U-value no resistance can be derived, so all three fields
                ' show "-".
                If .UWert > 0 Then

                    ' dummy_A is set only on this positive-U path. When U is 0 or less it keeps
                    ' whatever the Bauteilverfahren block left, but nothing on that path reads it.
                    dummy_A = 0.9

                    dummy_RSI_RSE = 0
                    ' Same R as in Berechnung_Fx. Example: U 0.5 with RSI 0.17 and RSE 0 gives 2 -
                    ' 0.17 = 1.83, which meets 0.9. U 1 gives 0.83, which does not. Equality
                    ' counts as met.
                    dummy_RSI_RSE_ges = 1 / .UWert
                    ' If U is high enough that 1 / U falls below RSI + RSE, the result is
                    ' negative, is shown as such and fails the check. Example: U 10 with RSI 0.17
                    ' and RSE 0 gives 0.1 − 0.17 = −0.07.
                    dummy_RSI_RSE = dummy_RSI_RSE_ges - .RSI - .RSE

                    ' This switch uses the stored Nutzungsart, not the copy mapped for versions 4
                    ' to 12. That is why 7 needs its own entry in the first Case.
                    Select Case .Nutzungsart
                        ' Nutzungsart 7 is checked like 0 under every version. Any Nutzungsart
                        ' outside 0 to 7 leaves the three fields as they were.
                        Case 0, 1, 2, 3, 4, 5, 7
                            ' The displayed R is rounded to two places, but the comparison uses
                            ' the unrounded value. Example: R 0.897 shows as 0.90 yet fails the
                            ' 0.9 minimum.
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(dummy_RSI_RSE, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(dummy_A, 2).ToString
                            If dummy_RSI_RSE >= dummy_A Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If
                        ' Winter gardens have no minimum requirement here.
                        Case 6
                            .Mindestwaermeschutz_RWert_Ist = "-"
                            .Mindestwaermeschutz_RWert_Soll = "-"
                            .Mindestwaermeschutz_Bewertung = "Keine Anforderung"
                    End Select
                Else
                    ' This branch also catches winter gardens whose U-value is 0 or less. They
                    ' therefore show "-" rather than "Keine Anforderung".
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If


                ' A Nutzungsart not listed keeps the 0 set at the top.
                Select Case .Nutzungsart
                    Case 0, 1, 2, 3, 4, 7
                        ' 1 / U is the total resistance including surface resistances, not the
                        ' R-value used elsewhere in this method. Examples: U 1.25 gives 0.8, so
                        ' 21; U 0.5 gives 2, so 18; U exactly 1 gives 1 and still 21. Division of
                        ' a Single by zero yields positive infinity rather than an exception, so a
                        ' U-value of 0 lands at 18.
                        If 1 / .UWert <= 1 Then
                            .Zone_Temp_Kuehlung = 21
                        Else
                            .Zone_Temp_Kuehlung = 18
                        End If
                    Case 5
                        ' Nutzungsart 5 is fixed at 30 whatever the U-value.
                        .Zone_Temp_Kuehlung = 30
                    ' Winter gardens set the same 0 as the reset at the top, so their cooling zone
                    ' temperature is 0 whether or not the U-value is positive.
                    Case 6
                        .Zone_Temp_Kuehlung = 0
                End Select

            End If


        End With

    End Sub

    ''' <summary>
    ''' Berechnung des Temperatur-Korrektur-Faktors
    ''' </summary>
    Public Function Berechnung_Fx(Energiegesetz As Integer, Nutzungsart As Integer, UWert As Single, RSI As Single, RSE As Single,
                                  Bodenplattenmass_Umfang As Single, Bodenplattenmass_Flaeche As Single, Widerstand_Randdaemmung As Integer, Widerstand_erdberuehrte_Wand As Integer) As Single

        ' Berechnung_Fx reads no field of the class, only its parameters and these locals. It can
        ' therefore be called on its own for any inputs and gives the same factor for the same
        ' arguments.
        Dim R_Wert_Boden_WB_1 As Single
        ' B' is the outer key of every table. The band edges differ by version group: 5 and 10,
        ' then 5, 7.5 and 10, then 4, 8, 16 and 32.
        Dim B_Arbeitsmass As Single
        Dim Richtwerttabelle_Widerstand_erdberuehrte_Wand As Single

        ' All three inputs must be positive, otherwise the factor is 0. This also keeps the
        ' divisions by the perimeter and by UWert below from dividing by zero.
        If Bodenplattenmass_Umfang > 0 And UWert > 0 And Bodenplattenmass_Flaeche > 0 Then

            ' B' is the slab area divided by half the perimeter. Example: 100 m² and 40 m give 100
            ' / 20 = 5.
            B_Arbeitsmass = CSng(Bodenplattenmass_Flaeche / (0.5 * Bodenplattenmass_Umfang))
            ' R of the floor construction without surface resistances. Example: U 0.4 with RSI
            ' 0.17 and RSE 0 gives 2.5 - 0.17 = 2.33. A U-value above 1 / (RSI + RSE) makes R
            ' negative, which falls into the lowest R band of every table.
            R_Wert_Boden_WB_1 = 1 / UWert - RSI - RSE

            ' Default result. Any version code, Nutzungsart or Widerstand_Randdaemmung value that
            ' no Case below matches leaves the factor at 0.
            Berechnung_Fx = 0
            ' Fixed 0.8, used only as the version 14 factor for Nutzungsart 1 when B' is below 4.
            Richtwerttabelle_Widerstand_erdberuehrte_Wand = 0.8

            ' Every table branch assigns the function name and falls through to End Function,
            ' which returns the last value assigned. Only the Else branch of the guard leaves
            ' early with Return.
            Select Case Energiegesetz
                ' Versions 4, 5 and 6 use three B' bands split at 5 and 10 and two R bands split
                ' at 1. Example: B' 5 and R 2.33 for Nutzungsart 0 give 0.5.
                Case 4, 5, 6

                    ' The versions 4 to 6 tables have no Case 7 either. Berechnung maps 7 to 0
                    ' beforehand, but a direct call with 7 returns 0.
                    Select Case Nutzungsart

                        Case 0 '########################################
                            Select Case B_Arbeitsmass
                                ' Select Case takes the first Case that matches, so a boundary
                                ' value belongs to whichever band is listed first. B' of exactly 5
                                ' is not "Is < 5" and lands in "5 To 10". Exactly 10 also stays in
                                ' "5 To 10", because that Case is tried before "Is > 10".
                                ' Reordering these Case lines changes the factor a boundary value
                                ' gets.
                                Case Is < 5
                                    ' R of exactly 1 falls into "Is <= 1" and gets the lower
                                    ' factor, 0.45 in this band.
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 1
                                            Berechnung_Fx = 0.45
                                        ' The two R cases together cover every value, including a
                                        ' negative R, so within a matched B' band the factor is
                                        ' always set.
                                        Case Is > 1
                                            Berechnung_Fx = 0.60
                                    End Select
                                ' Example: 200 m² with a 48 m perimeter gives B' = 200 / 24 ≈
                                ' 8.33, which lies in this band.
                                Case 5 To 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 1
                                            Berechnung_Fx = 0.4
                                        Case Is > 1
                                            Berechnung_Fx = 0.5
                                    End Select
                                ' Example: 600 m² with a 100 m perimeter gives B' = 600 / 50 = 12.
                                ' With U 1.03 and RSI 0.17, R is about 0.97 − 0.17 = 0.80, so the
                                ' factor is 0.25.
                                Case Is > 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 1
                                            Berechnung_Fx = 0.25
                                        Case Is > 1
                                            Berechnung_Fx = 0.35
                                    End Select
                            End Select

                        ' Nutzungsart 1 and 2 depend only on B' in these versions; R has no
                        ' effect.
                        Case 1 '########################################
                            ' Example: B' 12 gives 0.2 whatever the U-value, RSI or RSE.
                            Select Case B_Arbeitsmass
                                Case Is < 5
                                    Berechnung_Fx = 0.3
                                Case 5 To 10
                                    Berechnung_Fx = 0.25
                                Case Is > 10
                                    Berechnung_Fx = 0.2
                            End Select

                        Case 2 '#######################################
                            ' In every B' band, Nutzungsart 2 is exactly 0.05 below Nutzungsart 1:
                            ' 0.25, 0.2 and 0.15 against 0.3, 0.25 and 0.2.
                            Select Case B_Arbeitsmass
                                Case Is < 5
                                    Berechnung_Fx = 0.25
                                Case 5 To 10
                                    Berechnung_Fx = 0.2
                                Case Is > 10
                                    Berechnung_Fx = 0.15
                            End Select

                        Case 3 '######################################
                            Select Case B_Arbeitsmass
                                Case Is < 5
                                    ' Example: B' 4 with R 1.5 lies below 5 and above 1, so
                                    ' Nutzungsart 3 gets 0.45.
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 1
                                            Berechnung_Fx = 0.3
                                        Case Is > 1
                                            Berechnung_Fx = 0.45
                                    End Select
                                Case 5 To 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 1
                                            Berechnung_Fx = 0.25
                                        Case Is > 1
                                            Berechnung_Fx = 0.4
                                    End Select
                                Case Is > 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 1
                                            Berechnung_Fx = 0.2
                                        Case Is > 1
                                            Berechnung_Fx = 0.35
                                    End Select
                            End Select

                        ' Nutzungsart 4 is a fixed 0.9 in every version, independent of B' and R.
                        Case 4 '####################################
                            Berechnung_Fx = 0.9

                        Case 5 '####################################
                            Select Case B_Arbeitsmass
                                Case Is < 5
                                    ' Below B' 5, an R above 1 raises the factor from 0.2 to 0.55,
                                    ' the largest step between two R bands in the versions 4 to 6
                                    ' tables.
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 1
                                            Berechnung_Fx = 0.2
                                        Case Is > 1
                                            Berechnung_Fx = 0.55
                                    End Select
                                Case 5 To 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 1
                                            Berechnung_Fx = 0.15
                                        Case Is > 1
                                            Berechnung_Fx = 0.5
                                    End Select
                                Case Is > 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 1
                                            Berechnung_Fx = 0.1
                                        Case Is > 1
                                            Berechnung_Fx = 0.35
                                    End Select
                            End Select

                        ' Nutzungsart 6 gives 0. In Berechnung this zeroes FXUA, FXUA_UWB and
                        ' FXUA_Referenz, while the EnEV variants keep their unscaled
                        ' thermal-bridge term.
                        Case 6 '################################
                            Berechnung_Fx = 0

                    End Select

                ' Versions 8, 10 and 12 split B' at 5, 7.5 and 10 and R at 0.3, 1 and 3. There is
                ' no Case 7 here, so a direct call with Nutzungsart 7 returns 0. Berechnung maps 7
                ' to 0 before calling for these versions.
                Case 8, 10, 12

                    Select Case Nutzungsart

                        Case 0 '########################################
                            Select Case B_Arbeitsmass
                                ' Example: B' 5 and R 2.33 fall into "5 To 7.5" and "1 To 3",
                                ' giving 0.6 for Nutzungsart 0.
                                Case Is < 5
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.3
                                        ' "Is <= 0.3" is tested first, so R of exactly 0.3 gets
                                        ' the lower-band factor. For the same reason R of exactly
                                        ' 1 stays in "0.3 To 1" and exactly 3 stays in "1 To 3":
                                        ' on every shared endpoint the earlier Case wins. This
                                        ' rule holds for all four-band R tables of versions 8 to
                                        ' 12.
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.55
                                        Case 1 To 3
                                            Berechnung_Fx = 0.7
                                        Case Is > 3
                                            Berechnung_Fx = 0.8
                                    End Select
                                ' B' of exactly 7.5 goes to "5 To 7.5" and exactly 10 to "7.5 To
                                ' 10", because the earlier Case claims each shared endpoint.
                                Case 5 To 7.5
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.25
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.5
                                        Case 1 To 3
                                            Berechnung_Fx = 0.6
                                        Case Is > 3
                                            Berechnung_Fx = 0.75
                                    End Select
                                ' Example: B' 9 with R 0.2 falls into this band and the lowest R
                                ' band, giving 0.2 for Nutzungsart 0.
                                Case 7.5 To 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.2
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.4
                                        Case 1 To 3
                                            Berechnung_Fx = 0.55
                                        Case Is > 3
                                            Berechnung_Fx = 0.65
                                    End Select
                                ' Example: 1200 m² with a 160 m perimeter gives B' = 1200 / 80 =
                                ' 15. With R 3.5, Nutzungsart 0 gets 0.6.
                                Case Is > 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.15
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.35
                                        Case 1 To 3
                                            Berechnung_Fx = 0.45
                                        Case Is > 3
                                            Berechnung_Fx = 0.6
                                    End Select
                            End Select
                        Case 1 '########################################
                            Select Case B_Arbeitsmass
                                ' For B' below 5, all four R bands give 0. FXUA and FXUA_UWB of
                                ' such a slab are then 0, while the EnEV variants keep their
                                ' unscaled surcharge. From B' 5 up, the factor grows with R in
                                ' every band.
                                Case Is < 5
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0
                                        Case 1 To 3
                                            Berechnung_Fx = 0
                                        Case Is > 3
                                            Berechnung_Fx = 0
                                    End Select
                                Case 5 To 7.5
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.15
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.35
                                        Case 1 To 3
                                            Berechnung_Fx = 0.45
                                        Case Is > 3
                                            Berechnung_Fx = 0.6
                                    End Select
                                Case 7.5 To 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.1
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.3
                                        Case 1 To 3
                                            Berechnung_Fx = 0.45
                                        Case Is > 3
                                            Berechnung_Fx = 0.55
                                    End Select
                                Case Is > 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.1
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.25
                                        Case 1 To 3
                                            Berechnung_Fx = 0.4
                                        Case Is > 3
                                            Berechnung_Fx = 0.5
                                    End Select
                            End Select
                        ' Nutzungsart 2 uses the same four-by-four layout. In the two middle B'
                        ' bands the top R band gives the same 0.6.
                        Case 2 '#######################################
                            Select Case B_Arbeitsmass
                                Case Is < 5
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.2
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.4
                                        Case 1 To 3
                                            Berechnung_Fx = 0.5
                                        Case Is > 3
                                            Berechnung_Fx = 0.65
                                    End Select
                                ' Example: B' 6 with R exactly 0.3 stays in the lowest R band and
                                ' gets 0.15.
                                Case 5 To 7.5
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.15
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.35
                                        Case 1 To 3
                                            Berechnung_Fx = 0.5
                                        Case Is > 3
                                            Berechnung_Fx = 0.6
                                    End Select
                                Case 7.5 To 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.15
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.35
                                        Case 1 To 3
                                            Berechnung_Fx = 0.45
                                        Case Is > 3
                                            Berechnung_Fx = 0.6
                                    End Select
                                Case Is > 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.1
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.3
                                        Case 1 To 3
                                            Berechnung_Fx = 0.4
                                        Case Is > 3
                                            Berechnung_Fx = 0.55
                                    End Select
                            End Select
                        ' Example: B' 3 with R 2.33, from U 0.4 and RSI 0.17, lies in "1 To 3" and
                        ' gives 0.55.
                        Case 3 '######################################
                            Select Case B_Arbeitsmass
                                Case Is < 5
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.2
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.45
                                        Case 1 To 3
                                            Berechnung_Fx = 0.55
                                        Case Is > 3
                                            Berechnung_Fx = 0.7
                                    End Select
                                Case 5 To 7.5
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.2
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.4
                                        Case 1 To 3
                                            Berechnung_Fx = 0.5
                                        Case Is > 3
                                            Berechnung_Fx = 0.65
                                    End Select
                                Case 7.5 To 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.15
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.35
                                        Case 1 To 3
                                            Berechnung_Fx = 0.45
                                        Case Is > 3
                                            Berechnung_Fx = 0.6
                                    End Select
                                Case Is > 10
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.15
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.3
                                        Case 1 To 3
                                            Berechnung_Fx = 0.4
                                        Case Is > 3
                                            Berechnung_Fx = 0.55
                                    End Select
                            End Select
                        Case 4 '####################################
                            Berechnung_Fx = 0.9

                        Case 5 '####################################
                            ' From version 8 onward Nutzungsart 5 is a fixed 0.35, independent of
                            ' B' and R, unlike the table used for versions 4 to 6.
                            Berechnung_Fx = 0.350
                        Case 6 '################################
                            Berechnung_Fx = 0

                    End Select

                ' Version 14 splits B' at 4, 8, 16 and 32 and R at 0.5, 1.5 and 2.5. For
                ' Nutzungsart 1, 2 and 7 the factor also depends on Widerstand_Randdaemmung: 0, 1
                ' and 2 select the edge-insulation columns, and any other value leaves 0.
                Case 14
                    Select Case Nutzungsart

                        Case 0 '########################################
                            '  Fb 0,65 - Tabelle 27 Zeile 3
                            Select Case B_Arbeitsmass
                                ' With first-match evaluation, B' of exactly 4 and exactly 8 both
                                ' fall into "4 To 8". Exactly 16 falls into "8 To 16" and exactly
                                ' 32 into "16 To 32". Example: 100 m² and 40 m give B' 5 and R
                                ' 2.33 from U 0.4, so Nutzungsart 0 gets 0.45.
                                Case Is < 4
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.25   'Nutzungen ohne erhöhten Wärmeverlust/0-WB: 0,25 - qBf=16
                                        ' R of exactly 0.5 stays in "Is <= 0.5", exactly 1.5 goes
                                        ' to "0.5 To 1.5" and exactly 2.5 to "1.5 To 2.5", since
                                        ' the earlier Case wins on each shared endpoint. The same
                                        ' R bands and the same boundary rule apply to every
                                        ' version 14 table below.
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.5
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.6
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.65
                                    End Select
                                Case 4 To 8
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.15
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.4
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.45
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.55
                                    End Select
                                ' Example: 1000 m² with a 200 m perimeter gives B' = 1000 / 100 =
                                ' 10, which lies in this band. R 1 then gives 0.25.
                                Case 8 To 16
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.1
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.25
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.35
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.4
                                    End Select
                                Case 16 To 32
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.05
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.15
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.25
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.3
                                    End Select
                                ' Example: 10000 m² with a 400 m perimeter gives B' = 10000 / 200
                                ' = 50, which lands here with factors from 0.05 to 0.2.
                                Case Is > 32
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.05
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.1
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.15
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.2
                                    End Select
                            End Select


                        Case 1 '########################################
                            '  Fb 0,80 - Tabelle 28, Spalte 4, Zeile 3
                            Select Case B_Arbeitsmass
                                Case Is < 4
                                    ' Below B' of 4 the factor is 0.8 regardless of R and of the
                                    ' edge insulation.
                                    Berechnung_Fx = Richtwerttabelle_Widerstand_erdberuehrte_Wand   'Nutzungen mit erhöhtem Wärmeverlust/≥15 °C und WB: 0,8 - qBf=16
                                Case 4 To 8
                                    ' Example: B' 5, 1.25 m edge insulation and R 2.33 give 0.3.
                                    Select Case Widerstand_Randdaemmung
                                        ' The column is chosen by the value Berechnung passes from
                                        ' Waermedurchlasswiderstand_Randdaemmung. Only 0, 1 and 2
                                        ' select a column; any other value leaves the default 0.
                                        Case 0 'Kein Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.05
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.25
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.35
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.42
                                            End Select
                                        ' In this B' band the factor never rises from column 0 to
                                        ' column 2 within any R band, so more edge insulation
                                        ' gives a lower or equal factor.
                                        Case 1 '1,25 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.03
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.2
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.3
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.34
                                            End Select
                                        Case 2 '2,50 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.03
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.16
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.25
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.3
                                            End Select
                                    End Select
                                ' Example: B' 10 with no edge insulation and R 2 gives 0.28.
                                Case 8 To 16
                                    Select Case Widerstand_Randdaemmung
                                        Case 0 'Kein Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.04
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.19
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.28
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.34
                                            End Select
                                        Case 1 '1,25 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.03
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.16
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.24
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.31
                                            End Select
                                        Case 2 '2,50 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.13
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.22
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.29
                                            End Select
                                    End Select

                                ' Example: B' 20 with 2.50 m edge insulation and R 3 lies above
                                ' 2.5 and gives 0.23.
                                Case 16 To 32
                                    Select Case Widerstand_Randdaemmung
                                        Case 0 'Kein Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.03
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.14
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.21
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.26
                                            End Select
                                        Case 1 '1,25 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.12
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.19
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.25
                                            End Select
                                        Case 2 '2,50 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.11
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.17
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.23
                                            End Select
                                    End Select
                                ' Above B' 32 the three edge-insulation columns differ by at most
                                ' 0.02 within any R band.
                                Case Is > 32
                                    Select Case Widerstand_Randdaemmung
                                        Case 0 'Kein Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.09
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.14
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.19
                                            End Select
                                        Case 1 '1,25 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.08
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.13
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.18
                                            End Select
                                        Case 2 '2,50 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.07
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.12
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.17
                                            End Select
                                    End Select
                            End Select

                        ' Nutzungsart 7 has a table only in version 14. Below B' of 4 it depends
                        ' on R and edge insulation, where Nutzungsart 1 uses a flat 0.8. Its
                        ' position between Case 1 and Case 2 has no effect, because the Case
                        ' values are distinct.
                        Case 7  '###Nutzung 1 für EG (KfW)
                            Select Case B_Arbeitsmass
                                Case Is < 4
                                    ' Example: B' 3 with no edge insulation and R 2.33 gives 0.39,
                                    ' where Nutzungsart 1 would give a flat 0.8 for the same
                                    ' inputs.
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.09 'Zeile 16
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.3
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.39
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.44
                                            End Select
                                        Case 1
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.09  'Spalte 2
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.25
                                                Case 1.5 To 2.5  'Spalte 2
                                                    Berechnung_Fx = 0.34
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.38
                                            End Select
                                        Case 2
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.09 'Zeile 16
                                                Case 0.5 To 1.5 'Spalte 1
                                                    Berechnung_Fx = 0.23
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.32
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.36
                                            End Select
                                    End Select

                                ' Example: B' 6 with 2.50 m edge insulation and R 3 gives 0.34.
                                Case 4 To 8
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.06
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.23
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.32
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.37
                                            End Select
                                        Case 1
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.06
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.22
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.31
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.35
                                            End Select
                                        Case 2
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.06
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.21
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.29
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.34
                                            End Select
                                    End Select
                                Case 8 To 16
                                    ' In this band all three columns agree in the two lower R
                                    ' bands (0.04 and 0.17). Only the upper two R bands differ by
                                    ' edge insulation.
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.04
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.17
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.27
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.3
                                            End Select
                                        Case 1
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.04
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.17
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.26
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.29
                                            End Select
                                        Case 2
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.04
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.17
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.24
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.28
                                            End Select
                                    End Select
                                Case 16 To 32
                                    ' From B' 16 upward, the three edge-insulation columns of
                                    ' Nutzungsart 7 hold identical values. Widerstand_Randdaemmung
                                    ' then changes nothing, except that a value other than 0, 1 or
                                    ' 2 still leaves the factor at 0.
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.12
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.18
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.22
                                            End Select
                                        Case 1
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.12
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.18
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.22
                                            End Select
                                        Case 2
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.12
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.18
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.22
                                            End Select
                                    End Select
                                Case Is > 32
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.08
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.13
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.16
                                            End Select
                                        Case 1
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.08
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.13
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.16
                                            End Select
                                        Case 2
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.08
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.13
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.16
                                            End Select
                                    End Select
                            End Select

                        ' Unlike Nutzungsart 1, Nutzungsart 2 has a full R and edge-insulation
                        ' table below B' 4 rather than a flat value.
                        Case 2 '#######################################
                            Select Case B_Arbeitsmass
                                Case Is < 4
                                    Select Case Widerstand_Randdaemmung
                                        Case 0  'Keine Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.04
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.2
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.3
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.36 ' Spalte 1
                                            End Select
                                        ' Example: B' 3 with 1.25 m edge insulation and R 1 lies
                                        ' in "0.5 To 1.5" and gives 0.15.
                                        Case 1  ' 1,25 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.15
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.22
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.28
                                            End Select

                                        Case 2  ' 2,50 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.01
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.1
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.17
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.24
                                            End Select
                                    End Select
                                ' Example: B' 5 with no edge insulation and R 2.33 gives 0.28,
                                ' below the 0.35 that Nutzungsart 1 gets for the same inputs.
                                Case 4 To 8
                                    Select Case Widerstand_Randdaemmung
                                        Case 0 'Kein Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.05
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.2
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.28
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.34
                                            End Select
                                        Case 1 '1,25 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.03
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.17
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.25
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.3
                                            End Select
                                        Case 2 '2,50 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.14
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.22
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.27
                                            End Select
                                    End Select
                                ' Example: B' 12 with no edge insulation and R exactly 0.5 stays
                                ' in the lowest R band and gives 0.03.
                                Case 8 To 16
                                    Select Case Widerstand_Randdaemmung
                                        Case 0 'Kein Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.03
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.15
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.24
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.29
                                            End Select
                                        Case 1 '1,25 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.03
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.14
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.22
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.27
                                            End Select
                                        Case 2 '2,50 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.03
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.11
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.2
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.26
                                            End Select
                                    End Select
                                ' Example: B' 20 with 1.25 m edge insulation and R 2 gives 0.16.
                                Case 16 To 32
                                    Select Case Widerstand_Randdaemmung
                                        Case 0 'Kein Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.09
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.18
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.22
                                            End Select
                                        Case 1 '1,25 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.09
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.16
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.22
                                            End Select
                                        Case 2 '2,50 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.02
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.09
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.15
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.22
                                            End Select
                                    End Select
                                Case Is > 32
                                    Select Case Widerstand_Randdaemmung
                                        Case 0 'Kein Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.01
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.07
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.14
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.16
                                            End Select
                                        Case 1 '1,25 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.01
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.07
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.13
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.15
                                            End Select
                                        Case 2 '2,50 m Randdämmung
                                            Select Case R_Wert_Boden_WB_1
                                                Case Is <= 0.5
                                                    Berechnung_Fx = 0.01
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.07
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.12
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.15
                                            End Select
                                    End Select
                            End Select
                        ' Nutzungsart 3 ignores Widerstand_Randdaemmung and depends only on B' and
                        ' R.
                        Case 3 '######################################
                            ' In every B' band, the two lowest R bands give the same factor, so R
                            ' changes the result only above 1.5. Example: R 0.2 and R 1.5 both
                            ' give 0.45 below B' 4.
                            Select Case B_Arbeitsmass
                                Case Is < 4
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.45
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.45
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.5
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.55
                                    End Select
                                ' Example: B' 5 with R 2.33 lies in "1.5 To 2.5" and gives 0.45.
                                Case 4 To 8
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.35
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.35
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.45
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.5
                                    End Select
                                Case 8 To 16
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.25
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.25
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.35
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.45
                                    End Select
                                Case 16 To 32
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.15
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.15
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.25
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.3
                                    End Select
                                Case Is > 32
                                    Select Case R_Wert_Boden_WB_1
                                        Case Is <= 0.5
                                            Berechnung_Fx = 0.15
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.15
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.2
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.25
                                    End Select
                            End Select

                        Case 4 '####################################
                            Berechnung_Fx = 0.9

                        Case 5 '####################################
                            ' Version 14 keeps the fixed 0.35 for Nutzungsart 5.
                            Berechnung_Fx = 0.35

                        Case 6 '################################
                            Berechnung_Fx = 0

                    End Select

            End Select

        Else

            ' Missing or non-positive geometry or U-value yields the same 0 as an unmatched table
            ' entry.
            Return 0

        End If

    End Function


End Class
