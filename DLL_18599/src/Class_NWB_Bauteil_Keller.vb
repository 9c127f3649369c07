''' <summary>
''' Computes the heat-loss figures, reference values and compliance texts for one basement component
''' held in DLL_Bauteil, using the regulation code, thermal-bridge surcharge, setpoint code and
''' extension flag that are set in the public fields beforehand. Berechnung first resets the output
''' fields. Then, but only for an active component with a non-empty Bezeichnung, it settles the slab
''' measures and usage code, picks surface resistances and the U-value, and asks Berechnung_Fx for
''' the temperature correction factor. That factor scales the area-times-U products for both the
''' actual and the reference case, after which the method writes the component-method and
''' minimum-insulation verdicts and a cooling zone temperature. Berechnung_Fx works only on its
''' arguments and locals and touches no fields, so it can also be called on its own.
''' </summary>
Public Class Class_NWB_Bauteil_Keller
    '##################################################################################################
    '
    ' Nutzungsart:
    ' - MSR 2021: Nutzungsart_MSR              Nutzungsart_MSR              "Trockenraum", "Maschinenraum/Waschraum", "Lagerraum ungekühlt"        "Trockenraum", "Maschinenraum/Waschraum", "Lagerraum ungekühlt"
    ' - Normzonen NA: Nutzungsart_Normzone_NA Nutzungsart_Normzone_NA "beheizt", "unbeheizt"                                                "beheizt", "unbeheizt"
    ' - Normzonen NO: Nutzungsart_Normzone_NO Nutzungsart_Normzone_NO "Wohnen", "Nicht-Wohnen"                                              "Wohnen", "Nicht-Wohnen"
    ' - Aufteilung: Nutzungsart_Lang                                                                                                          "Trockenraum", "Maschinenraum/Waschraum", "Lagerraum ungekühlt", "beheizt", "unbeheizt", "Wohnen", "Nicht-Wohnen"
    '
    ' Himmelsrichtung
    ' - XML_Wert: "S"          "HOR"
    ' - Himmelsrichtung_Kurz:  "gegen Süden"  ""
    ' - Himmelsrichtung_Lang: "zur Südseite" "nach unten"
    '
    ' Status Kellerbauteile "DLL"
    '##################################################################################################
#Region "Variablen"

    Public Konstante As DLL_Structure.Class_Structure.VarKonstante

    '-------------------------------------------------------------------------------------------------

    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT

    '-------------------------------------------------------------------------------------------------

    Public DLL_UWB As Single
    ''' <summary>
    ''' Used as a code, not as a temperature: 0 and 2 select the residential reference branch, 1 the
    ''' non-residential one; any other value leaves UWert_Referenz at 0 and the reference surcharge
    ''' at 0 unless DLL_Anbau is set.
    ''' </summary>
    Public DLL_Gebaeude_Solltemperatur As Single
    ''' <summary>
    ''' When True, the reference calculation reuses DLL_UWB as its surcharge instead of the fixed
    ''' 0.05 or 0.1.
    ''' </summary>
    Public DLL_Anbau As Boolean = False
    ''' <summary>
    ''' Regulation code passed to Berechnung_Fx as Energiegesetz; it also picks the label set for
    ''' Nutzungsart_Lang (5, 6, 8, 10, 12 versus 14) and decides whether usage codes 5 and 6 are
    ''' folded into 1 and 3. A value outside 4, 5, 6, 8, 10, 12 and 14 yields FX = 0 and therefore
    ''' FXUA = 0.
    ''' </summary>
    Public DLL_Energieeinsparverordnung As Integer

#End Region

    ''' <summary>
    ''' Berechnung resets its own outputs at the start of every call, so it does not depend on this
    ''' method being called first.
    ''' </summary>
    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Recomputes all derived values of DLL_Bauteil from its inputs and the class fields. Order
    ''' matters: slab measures and usage code are settled before RSI/RSE and FX are chosen, UWert
    ''' must be final (possibly taken from Bauteilaufbauten) before FX, UA, references and verdicts
    ''' use it, and FX must exist before FXUA. Repeating the call with unchanged inputs gives the
    ''' same result, because the fallback and folding steps leave values that no longer trigger
    ''' them.
    ''' </summary>
    Public Sub Berechnung()

        ' Zeroes or blanks the computed fields first, so an inactive or unnamed component ends
        ' with zero heat-loss values. Fields not touched here, such as UWert,
        ' Zone_Bauteillage_Lang, Medium_XML and the Bauteilverfahren and Mindestwaermeschutz
        ' texts, keep whatever they held before when the guard below skips the calculation.
        With DLL_Bauteil
            .UA = 0
            .UA_UWB = 0
            .FX = 0
            .FXUA = 0
            .FXUA_UWB = 0

            ' Anzeige
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""

            ' Eingabewerte
            .RSI = 0
            .RSE = 0

            ' Referenzwerte
            .UWert_Referenz = 0
            .UA_Referenz = 0
            .UA_UWB_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0
            .UWB = 0
            .UWB_Referenz = 0
            ' Zone_Temp_Kuehlung also drops to 0 here; only an active, named component gets 21 or
            ' 18 from the cooling step at the end.
            .Zone_Temp_Kuehlung = 0
        End With

        ' Reference thermal-bridge surcharge; it stays 0 unless a Solltemperatur branch or the
        ' Anbau flag sets it, so an unmatched setpoint code gives reference values without any
        ' surcharge.
        Dim UWB_Referenz As Single
        ' Calculation runs only for a component marked Aktiv that has a non-empty Bezeichnung;
        ' otherwise the method ends with the zeroed values from above.
        If DLL_Bauteil.Aktiv = True And DLL_Bauteil.Bezeichnung <> "" Then

            ' Pr++fung, ob Bodenplattenma++e vorhanden sind, sonst Aufteilung in das Bodenplattenma++
            If DLL_Bauteil.Bodenplattenmass_Flaeche * DLL_Bauteil.Bodenplattenmass_Umfang = 0 Then
                ' Fallback when either slab measure is 0, since their product is then 0: both are
                ' overwritten, the area with the net area and the perimeter with Umfang, even if
                ' one of them had been entered. Example: Flaeche 120, Abzugsflaeche 20, Umfang 40
                ' and slab area 0 give slab area 100 and slab perimeter 40. The values are stored
                ' back, so the next call keeps them.
                DLL_Bauteil.Bodenplattenmass_Flaeche = DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche
                DLL_Bauteil.Bodenplattenmass_Umfang = DLL_Bauteil.Umfang
            End If

            ' These regulation codes label only five usages, so usage 5 and 6 are permanently
            ' folded into 1 and 3 inside DLL_Bauteil before labelling, and every later step,
            ' including Berechnung_Fx, sees the folded code. Code 14 keeps all seven codes; code 4
            ' and unknown codes get neither label nor folding.
            Select Case DLL_Energieeinsparverordnung
                Case 5, 6, 8, 10, 12
                    If DLL_Bauteil.Nutzungsart = 5 Then DLL_Bauteil.Nutzungsart = 1
                    If DLL_Bauteil.Nutzungsart = 6 Then DLL_Bauteil.Nutzungsart = 3

                    ' Selects on the already folded code, so 5 and 6 show the labels of 1 and 3.
                    Select Case DLL_Bauteil.Nutzungsart
                        ' Labels come from application settings; a usage code outside the listed
                        ' cases leaves Nutzungsart_Lang blank from the reset.
                        Case 0 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_1
                        Case 1 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2
                        Case 2 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_3
                        Case 3 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_4
                        Case 4 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_5
                    End Select

                Case 14
                    Select Case DLL_Bauteil.Nutzungsart
                        ' Code 14 uses its own seven-entry label set, one per usage code 0 to 6.
                        Case 0 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_1
                        Case 1 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_2
                        Case 2 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_3
                        Case 3 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_4
                        Case 4 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_5
                        Case 5 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_6
                        Case 6 : DLL_Bauteil.Nutzungsart_Lang = My.Settings.Beschriftung_Keller_Nutzung_2023_7
                    End Select
            End Select


            Dim UWert_Soll As Single
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Berechnung RSI und RSE, wenn KEINE Bauteilaufbauten vorhanden sind
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            If DLL_Bauteil.Bauteilaufbauten = 0 Then
                ' Without layered constructions the surface resistances depend on usage alone: 0
                ' gets 0.13 inside and 0 outside, 1 to 6 get 0.17 on both sides. Any other code
                ' leaves both at 0, which makes the R-values below equal to 1/UWert.
                Select Case DLL_Bauteil.Nutzungsart
                    Case 0
                        DLL_Bauteil.RSI = 0.13
                        DLL_Bauteil.RSE = 0
                    Case 1, 2, 3, 4, 5, 6
                        DLL_Bauteil.RSI = 0.17
                        DLL_Bauteil.RSE = 0.17
                End Select
            Else
                ' With layered constructions both resistances are taken from those constructions
                ' as supplied.
                DLL_Bauteil.RSI = DLL_Bauteil.RSI_Bauteilaufbauten
                DLL_Bauteil.RSE = DLL_Bauteil.RSE_Bauteilaufbauten
            End If


            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Berechnung U-Werte für Bauteilaufbauten und Multischichtaufbauten
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            If DLL_Bauteil.Bauteilaufbauten = 0 Then
            Else
                With DLL_Bauteil
                    ' Only with layered constructions is UWert replaced; otherwise the entered
                    ' UWert is used as it stands, since the reset never clears it. This must
                    ' happen before FX is computed, because Berechnung_Fx derives its R-value from
                    ' UWert, RSI and RSE.
                    .UWert = .UWert_Bauteilaufbauten
                End With
            End If


            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Berechnung des f_x-Wertes
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            DLL_Bauteil.FX = Berechnung_Fx(DLL_Energieeinsparverordnung, DLL_Bauteil.Nutzungsart, DLL_Bauteil.UWert, DLL_Bauteil.RSI,
                                           DLL_Bauteil.RSE, DLL_Bauteil.Bodenplattenmass_Umfang, DLL_Bauteil.Bodenplattenmass_Flaeche,
                                           DLL_Bauteil.Waermedurchlasswiderstand_Randdaemmung, DLL_Bauteil.Waermedurchlasswiderstand_erdberuehrter_Waende)


            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Formatierung
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            Select Case DLL_Bauteil.Opak
                ' Opak 0 and 1 map to the no and yes labels; other values keep the blank from the
                ' reset.
                Case 0 : DLL_Bauteil.Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                Case 1 : DLL_Bauteil.Opak_Lang = My.Settings.Beschriftung_Opak_Ja
            End Select
            Select Case DLL_Bauteil.Zone_Bauteillage
                ' Builds the location text from Zone1 and the neighbour: position 1 appends A, 2
                ' the name in Zone2, 3 appends U; e.g. Zone1 'Z1' and Zone2 'Z2' at position 2
                ' give 'Z1 / Z2'. Any other position keeps the previous text, because
                ' Zone_Bauteillage_Lang is not reset.
                Case 1 : DLL_Bauteil.Zone_Bauteillage_Lang = DLL_Bauteil.Zone1 & " / A"
                Case 2 : DLL_Bauteil.Zone_Bauteillage_Lang = DLL_Bauteil.Zone1 & " / " & DLL_Bauteil.Zone2
                Case 3 : DLL_Bauteil.Zone_Bauteillage_Lang = DLL_Bauteil.Zone1 & " / U"
            End Select

            ' Every basement component is exported as horizontal, the HOR value that the header
            ' maps to 'nach unten'.
            DLL_Bauteil.Himmelsrichtung_XML = "HOR"

            Select Case DLL_Bauteil.Zone_Bauteillage
                ' Position 1 borders outside air, positions 2 and 3 border room air; other
                ' positions leave Medium_XML as it was.
                Case 1 : DLL_Bauteil.Medium_XML = "Aussenluft"
                Case 2, 3 : DLL_Bauteil.Medium_XML = "Raumluft"
            End Select
            ' Both export flags are fixed to false for basement components, whatever the input.
            DLL_Bauteil.Lichtkuppel_XML = "false"
            DLL_Bauteil.Vorhangfassade_XML = "false"


            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Berechnung UA, ggf. Ermittlung UAf,k f++r R++ume, die an unbeheizte R++ume grenzen
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            DLL_Bauteil.UA = (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_Bauteil.UWert
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Berechnung UA inkl Zuschlag Wärmebr++ckenverlustkoeffizient [hier: Zuschlag aus Eingabe]
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            DLL_Bauteil.UA_UWB = DLL_Bauteil.UA + ((DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_UWB)
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Berechnung  ermittlung W++rmebr++ckenverlustkoeffizient [hier: Zuschlag aus Eingabe]
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            DLL_Bauteil.UWB = (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_UWB
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Berechnung FX * UA
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            DLL_Bauteil.FXUA = DLL_Bauteil.UA * DLL_Bauteil.FX
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Berechnung FXUA inkl Zuschlag Wärmebr++ckenverlustkoeffizient [hier: Zuschlag aus Eingabe]
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            DLL_Bauteil.FXUA_UWB = DLL_Bauteil.FXUA + ((DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_UWB)


            ' Referenzwerte
            Select Case DLL_Gebaeude_Solltemperatur
                ' Setpoint codes 0 and 2: usage 0, 1, 2 and 5 get a reference U of 0.35, while 3,
                ' 4 and 6 take the actual UWert, so for those the reference UA equals the actual
                ' UA. The reference surcharge is 0.05.
                Case 0, 2     ' Wohngebäude
                    Select Case DLL_Bauteil.Nutzungsart
                        Case 0
                            DLL_Bauteil.UWert_Referenz = 0.35
                        Case 1, 2, 5
                            DLL_Bauteil.UWert_Referenz = 0.35
                        Case 3, 4, 6
                            DLL_Bauteil.UWert_Referenz = DLL_Bauteil.UWert
                    End Select
                    UWB_Referenz = 0.05

                ' Code 1 uses the same U references but a larger surcharge of 0.1.
                Case 1     ' Nichtwohngebäude
                    Select Case DLL_Bauteil.Nutzungsart
                        Case 0
                            DLL_Bauteil.UWert_Referenz = 0.35
                        Case 1, 2, 5
                            DLL_Bauteil.UWert_Referenz = 0.35
                        Case 3, 4, 6
                            DLL_Bauteil.UWert_Referenz = DLL_Bauteil.UWert
                    End Select
                    UWB_Referenz = 0.1
            End Select

            ' For an extension the reference surcharge equals the entered one, so UWB_Referenz
            ' then matches UWB.
            If DLL_Anbau = True Then UWB_Referenz = DLL_UWB

            ' Reference values use the same formulas as the actual ones above, with UWert_Referenz
            ' and UWB_Referenz in place of UWert and DLL_UWB. Example: net area 100,
            ' UWert_Referenz 0.35, surcharge 0.05, FX 0.6 give UA_Referenz 35, UWB_Referenz 5,
            ' UA_UWB_Referenz 40, FXUA_Referenz 21 and FXUA_UWB_Referenz 26, because the surcharge
            ' is added after FX, not multiplied by it.
            DLL_Bauteil.UA_Referenz = (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * DLL_Bauteil.UWert_Referenz
            DLL_Bauteil.UA_UWB_Referenz = DLL_Bauteil.UA_Referenz + ((DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * UWB_Referenz)
            ' Reference surcharge alone; with DLL_Anbau True it equals UWB from above.
            DLL_Bauteil.UWB_Referenz = (DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * UWB_Referenz
            ' Uses the actual FX, not a separate reference factor, so actual and reference values
            ' differ only through U-value and surcharge.
            DLL_Bauteil.FXUA_Referenz = DLL_Bauteil.UA_Referenz * DLL_Bauteil.FX
            DLL_Bauteil.FXUA_UWB_Referenz = DLL_Bauteil.FXUA_Referenz + ((DLL_Bauteil.Flaeche - DLL_Bauteil.Abzugsflaeche) * UWB_Referenz)

            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Bauteil- und Bauteilverfahren auswerten
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            Select Case DLL_Bauteil.Bauteilverfahren
                Case 0     ' keine Angabe
                    ' Code 0 only displays the actual U to two decimals, with no target and no
                    ' verdict. FormatNumber follows the current regional settings, so the decimal
                    ' separator depends on the machine.
                    DLL_Bauteil.Bauteilverfahren_UWert_Ist = FormatNumber(DLL_Bauteil.UWert, 2).ToString
                    DLL_Bauteil.Bauteilverfahren_UWert_Soll = "-"
                    DLL_Bauteil.Bauteilverfahren_Bewertung = "-"

                Case 51, 52, 54    ' Modernisierung im Bestand
                    ' Codes 51, 52 and 54 share a target of 0.3. The verdict compares the
                    ' unrounded UWert, so 0.304 is displayed as 0.30 yet rated 'nicht erfüllt'.
                    UWert_Soll = 0.3

                    DLL_Bauteil.Bauteilverfahren_UWert_Ist = FormatNumber(DLL_Bauteil.UWert, 2).ToString
                    DLL_Bauteil.Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                    If DLL_Bauteil.UWert <= UWert_Soll Then
                        DLL_Bauteil.Bauteilverfahren_Bewertung = "erfüllt"
                    Else
                        DLL_Bauteil.Bauteilverfahren_Bewertung = "nicht erfüllt"
                    End If

                Case 53     ' Anbau
                    ' Code 53 allows up to 0.5; a UWert of exactly 0.5 passes because the test is
                    ' <=. Codes other than 0 and 51 to 54 leave all three texts as they were
                    ' before the call.
                    UWert_Soll = 0.5

                    DLL_Bauteil.Bauteilverfahren_UWert_Ist = FormatNumber(DLL_Bauteil.UWert, 2).ToString
                    DLL_Bauteil.Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                    If DLL_Bauteil.UWert <= UWert_Soll Then
                        DLL_Bauteil.Bauteilverfahren_Bewertung = "erfüllt"
                    Else
                        DLL_Bauteil.Bauteilverfahren_Bewertung = "nicht erfüllt"
                    End If
            End Select

            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Mindestwärmeschutz; unabh.v.Bauteilverfahren
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            If DLL_Bauteil.UWert > 0 Then
                ' Resistance of the layers alone, without the surface resistances; it is only
                ' formed for UWert > 0, which keeps the division defined. Example: UWert 0.5, RSI
                ' 0.17, RSE 0.17 give R = 2 - 0.34 = 1.66.
                Dim R_Wert As Single = (1 / DLL_Bauteil.UWert - DLL_Bauteil.RSI - DLL_Bauteil.RSE)

                Select Case DLL_Bauteil.Nutzungsart
                    Case 0
                        ' Usage 0 needs R >= 1.2; with RSI 0.13 and RSE 0 a UWert of 0.5 gives R
                        ' 1.87 and passes.
                        Dim Mindestwaermeschutz_R_Wert_Soll As Single = 1.2

                        DLL_Bauteil.Mindestwaermeschutz_RWert_Ist = FormatNumber(R_Wert, 2).ToString
                        DLL_Bauteil.Mindestwaermeschutz_RWert_Soll = FormatNumber(Mindestwaermeschutz_R_Wert_Soll, 2).ToString
                        If R_Wert >= Mindestwaermeschutz_R_Wert_Soll Then
                            DLL_Bauteil.Mindestwaermeschutz_Bewertung = "erfüllt"
                        Else
                            DLL_Bauteil.Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                        End If

                    Case 1, 2, 5
                        ' Usage 1, 2 and 5 need R >= 0.9: the 1.66 from the example above passes,
                        ' while a UWert of 1 with 0.17 on both sides gives 0.66 and fails.
                        Dim Mindestwaermeschutz_R_Wert_Soll As Single = 0.9

                        DLL_Bauteil.Mindestwaermeschutz_RWert_Ist = FormatNumber(R_Wert, 2).ToString
                        DLL_Bauteil.Mindestwaermeschutz_RWert_Soll = FormatNumber(Mindestwaermeschutz_R_Wert_Soll, 2).ToString
                        If R_Wert >= Mindestwaermeschutz_R_Wert_Soll Then
                            DLL_Bauteil.Mindestwaermeschutz_Bewertung = "erfüllt"
                        Else
                            DLL_Bauteil.Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                        End If

                    Case 3, 4, 6
                        ' Usage 3, 4 and 6 carry no minimum requirement; other usage codes leave
                        ' the previous texts unchanged.
                        DLL_Bauteil.Mindestwaermeschutz_RWert_Ist = "-"
                        DLL_Bauteil.Mindestwaermeschutz_RWert_Soll = "-"
                        DLL_Bauteil.Mindestwaermeschutz_Bewertung = "Keine Anforderung"
                End Select
            Else
                ' Without a positive UWert no R-value can be formed, so all three texts become
                ' '-'.
                DLL_Bauteil.Mindestwaermeschutz_RWert_Ist = "-"
                DLL_Bauteil.Mindestwaermeschutz_RWert_Soll = "-"
                DLL_Bauteil.Mindestwaermeschutz_Bewertung = "-"
            End If

            '--------------------------------------------------------------------------------------------------------------------------------------------------
            ' Kühllasten -- Kellerraum
            '--------------------------------------------------------------------------------------------------------------------------------------------------
            Select Case DLL_Bauteil.Nutzungsart
                ' Usage codes 0 to 6 share one rule: for a positive UWert, 1/UWert <= 1 means
                ' UWert of at least 1 and gives 21, a better insulated component gets 18. For
                ' UWert 0 the Single division yields infinity rather than an error, so the result
                ' is 18; other usage codes keep the 0 from the reset.
                Case 0, 1, 2, 3, 4, 5, 6
                    If (1 / DLL_Bauteil.UWert) <= 1 Then
                        DLL_Bauteil.Zone_Temp_Kuehlung = 21
                    Else
                        DLL_Bauteil.Zone_Temp_Kuehlung = 18
                    End If
            End Select


        End If

    End Sub

    ''' <summary>
    ''' Looks up the temperature correction factor for a ground-contact component from the
    ''' regulation code, the usage code, the characteristic slab dimension (area over half the
    ''' perimeter) and the layer R-value 1/UWert - RSI - RSE. Returns 0 when perimeter, area or
    ''' UWert is not positive and for every combination the tables below do not list. Only the
    ''' regulation 14 table for usage 2 and 4 also depends on Widerstand_Randdaemmung.
    ''' </summary>
    Public Function Berechnung_Fx(Energiegesetz As Integer, Nutzungsart As Integer, UWert As Single, RSI As Single, RSE As Single,
                                  Bodenplattenmass_Umfang As Single, Bodenplattenmass_Flaeche As Single,
                                  Widerstand_Randdaemmung As Integer, Widerstand_erdberuehrte_Wand As Integer) As Single

        '###############################################################################################################################################################################
        ' Nutzungsart
        ' - 0: beheizt
        ' - 1: unbeheizt
        '###############################################################################################################################################################################
        Dim Bodenplattenmass_Ist_Fx As Single
        ' All three must be positive: perimeter and UWert are divisors, and a zero area would give
        ' a meaningless dimension.
        If Bodenplattenmass_Umfang > 0 And UWert > 0 And Bodenplattenmass_Flaeche > 0 Then
            ' Example: area 100 and perimeter 40 give 100 / 20 = 5, which falls into '5 To 10' for
            ' codes 4 to 6, '5 To 7.5' for 8 to 12 and '4 To 8' for 14.
            Bodenplattenmass_Ist_Fx = (Bodenplattenmass_Flaeche) / (0.5 * Bodenplattenmass_Umfang)
            ' Can be 0 or negative when RSI + RSE reach 1/UWert; such values fall into the lowest
            ' R band of each table.
            Dim R_Wert As Single = (1 / UWert - RSI - RSE)

            ' This start value is what the function returns for any regulation, usage or
            ' Randdaemmung code not matched below.
            Berechnung_Fx = 0

            ' Returned for every R-value up to and including 0.5 in each listed regulation 14
            ' branch, whatever the slab dimension.
            Dim Fx_Default As Single = 0.8

            ' Regulation codes form three tables: 4 to 6, 8 to 12 and 14. VB takes the first Case
            ' that matches, so where ranges share an end point, as in '0.3 To 1' followed by '1 To
            ' 3', the boundary value belongs to the earlier range.
            Select Case Energiegesetz
                    '###############################################################################################################################################################################
                Case 4, 5, 6
                    ' Usage 5 and 6 have no entry in this table and return 0; Berechnung folds
                    ' them into 1 and 3 beforehand for codes 5 and 6.
                    Select Case Nutzungsart
                        '###############################################################################################################################################################################
                        ' Beheizt
                        '###############################################################################################################################################################################
                        Case 0
                            ' All three dimension bands give the same result here: R up to 1 gives
                            ' 0.4, above 1 gives 0.6.
                            Select Case Bodenplattenmass_Ist_Fx

                                Case Is < 5
                                    ' R-Wert ungedämmt 
                                    Select Case R_Wert
                                        Case Is <= 1 : Berechnung_Fx = 0.4
                                        Case Is > 1 : Berechnung_Fx = 0.6
                                    End Select
                                    ' R-Wert gedämmt
                                Case 5 To 10
                                    ' R-Wert ungedämmt 
                                    Select Case R_Wert
                                        Case Is <= 1 : Berechnung_Fx = 0.4
                                        Case Is > 1 : Berechnung_Fx = 0.6
                                    End Select
                                    ' R-Wert gedämmt
                                Case Is > 10
                                    ' R-Wert ungedämmt 
                                    Select Case R_Wert
                                        Case Is <= 1 : Berechnung_Fx = 0.4
                                        Case Is > 1 : Berechnung_Fx = 0.6
                                    End Select
                            End Select
                        '###############################################################################################################################################################################
                        Case 1, 3 ' unbeheizt
                            ' Usage 1 and 3 ignore the R-value and depend on the dimension alone:
                            ' below 5 gives 0.7, 5 to 10 inclusive 0.65, above 10 0.55; e.g.
                            ' dimension 10 gives 0.65, 10.5 gives 0.55.
                            Select Case Bodenplattenmass_Ist_Fx
                                Case Is < 5
                                    Berechnung_Fx = 0.7
                                Case 5 To 10
                                    Berechnung_Fx = 0.65
                                Case Is > 10
                                    Berechnung_Fx = 0.55
                            End Select

                        Case 2, 4 ' unbeheizt
                            ' Usage 2 and 4 follow the same bands with lower factors, 0.55, 0.5
                            ' and 0.45.
                            Select Case Bodenplattenmass_Ist_Fx
                                Case Is < 5
                                    Berechnung_Fx = 0.55
                                Case 5 To 10
                                    Berechnung_Fx = 0.5
                                Case Is > 10
                                    Berechnung_Fx = 0.45
                            End Select
                    End Select

                    '###############################################################################################################################################################################
                Case 8, 10, 12
                    ' For codes 8, 10 and 12 every usage uses four R bands: up to 0.3, 0.3 to 1, 1
                    ' to 3 and above 3.
                    Select Case Nutzungsart
                        Case 0
                            ' beheizt
                            Select Case Bodenplattenmass_Ist_Fx
                                ' Heated usage 0 gives 0.35, 0.55, 0.65 or 0.75 by R band alone,
                                ' since all four dimension bands repeat the same values; e.g. R
                                ' 1.66 gives 0.65.
                                Case Is < 5
                                    ' R-Wert ungedämmt 
                                    Select Case R_Wert
                                        ' R exactly 0.3 gets 0.35 here, because 'Is <= 0.3' is
                                        ' tested before '0.3 To 1'.
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.35
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.55
                                        Case 1 To 3
                                            Berechnung_Fx = 0.65
                                        Case Is > 3
                                            Berechnung_Fx = 0.75
                                    End Select

                                Case 5 To 7.5
                                    ' R-Wert ungedämmt 
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.35
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.55
                                        Case 1 To 3
                                            Berechnung_Fx = 0.65
                                        Case Is > 3
                                            Berechnung_Fx = 0.75
                                    End Select


                                Case 7.5 To 10
                                    ' R-Wert ungedämmt 
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.35
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.55
                                        Case 1 To 3
                                            Berechnung_Fx = 0.65
                                        Case Is > 3
                                            Berechnung_Fx = 0.75
                                    End Select


                                Case Is > 10
                                    ' R-Wert ungedämmt 
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.35
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.55
                                        Case 1 To 3
                                            Berechnung_Fx = 0.65
                                        Case Is > 3
                                            Berechnung_Fx = 0.75
                                    End Select
                            End Select

                        Case 1, 3
                            ' Usage 1 and 3 depend on both dimension and R. Example: dimension 5
                            ' and R 1.66 reach '5 To 7.5' and '1 To 3', giving 0.8; dimension 8
                            ' with the same R gives 0.75.
                            Select Case Bodenplattenmass_Ist_Fx
                                Case Is < 5
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.45
                                        ' R exactly 1 lands here rather than in '1 To 3', giving
                                        ' 0.75 for a small slab.
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.75
                                        Case 1 To 3
                                            Berechnung_Fx = 0.8
                                        Case Is > 3
                                            Berechnung_Fx = 0.85
                                    End Select
                                Case 5 To 7.5
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.4
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.7
                                        Case 1 To 3
                                            Berechnung_Fx = 0.8
                                        Case Is > 3
                                            Berechnung_Fx = 0.85
                                    End Select

                                ' A dimension of exactly 7.5 is taken by the '5 To 7.5' case
                                ' above, so this band effectively starts just above 7.5.
                                Case 7.5 To 10
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.35
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.65
                                        Case 1 To 3
                                            Berechnung_Fx = 0.75
                                        Case Is > 3
                                            Berechnung_Fx = 0.8
                                    End Select

                                Case Is > 10
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.3
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.6
                                        Case 1 To 3
                                            Berechnung_Fx = 0.7
                                        Case Is > 3
                                            Berechnung_Fx = 0.75
                                    End Select
                            End Select

                        Case 2, 4
                            ' Usage 2 and 4 use lower factors than 1 and 3 in the same bands; e.g.
                            ' dimension 12 and R 0.2 give 0.25.
                            Select Case Bodenplattenmass_Ist_Fx
                                Case Is < 5
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.35
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.65
                                        Case 1 To 3
                                            Berechnung_Fx = 0.75
                                        Case Is > 3
                                            Berechnung_Fx = 0.8
                                    End Select

                                Case 5 To 7.5
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.35
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.6
                                        Case 1 To 3
                                            Berechnung_Fx = 0.7
                                        Case Is > 3
                                            Berechnung_Fx = 0.8
                                    End Select

                                Case 7.5 To 10
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.3
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.55
                                        Case 1 To 3
                                            Berechnung_Fx = 0.65
                                        Case Is > 3
                                            Berechnung_Fx = 0.75
                                    End Select

                                Case Is > 10
                                    Select Case R_Wert
                                        Case Is <= 0.3
                                            Berechnung_Fx = 0.25
                                        Case 0.3 To 1
                                            Berechnung_Fx = 0.5
                                        Case 1 To 3
                                            Berechnung_Fx = 0.65
                                        Case Is > 3
                                            Berechnung_Fx = 0.7
                                    End Select
                            End Select
                    End Select

                    '###############################################################################################################################################################################
                Case 14
                    ' Regulation 14 uses five dimension bands (below 4, 4 to 8, 8 to 16, 16 to 32,
                    ' above 32) and four R bands (up to 0.5, 0.5 to 1.5, 1.5 to 2.5, above 2.5),
                    ' and gives usage 5 and 6 their own table, since no folding happens for this
                    ' code.
                    Select Case Nutzungsart
                        Case 0
                            ' beheizt
                            Select Case Bodenplattenmass_Ist_Fx
                                ' For heated usage 0 the factor falls as the dimension grows.
                                ' Example: dimension 5 and R 1.66 give '4 To 8' and '1.5 To 2.5',
                                ' so 0.45.
                                Case Is < 4
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.45
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.5
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.55
                                    End Select

                                ' A dimension of exactly 4 belongs here, because '< 4' excludes
                                ' it; exactly 8 also stays here, as this case is tested before '8
                                ' To 16'.
                                Case 4 To 8
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.35
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.45
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.5
                                    End Select

                                Case 8 To 16
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.25
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.35
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.45
                                    End Select

                                Case 16 To 32
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.15
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.25
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.3
                                    End Select

                                Case Is > 32
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.15
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.2
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.25
                                    End Select
                            End Select

                        ' Usage 1 and 3: dimension 5 with R 1.66 gives 0.75, dimension 40 with R 3
                        ' gives 0.55.
                        Case 1, 3
                            Select Case Bodenplattenmass_Ist_Fx
                                Case Is < 4
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.75
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.8
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.8
                                    End Select

                                Case 4 To 8
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.65
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.75
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.75
                                    End Select

                                Case 8 To 16
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.55
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.65
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.7
                                    End Select

                                Case 16 To 32
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.5
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.55
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.6
                                    End Select

                                Case Is > 32
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.4
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.5
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.55
                                    End Select
                            End Select

                        ' Usage 5 and 6 have factors between the heated and the unheated tables;
                        ' e.g. dimension 20 and R 1 give 0.35.
                        Case 5, 6
                            Select Case Bodenplattenmass_Ist_Fx
                                Case Is < 4
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.6
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.7
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.75
                                    End Select

                                Case 4 To 8
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.5
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.6
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.7
                                    End Select

                                Case 8 To 16
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.45
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.55
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.6
                                    End Select

                                Case 16 To 32
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.35
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.45
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.5
                                    End Select

                                Case Is > 32
                                    Select Case R_Wert
                                        Case Is <= 0.5
                                            Berechnung_Fx = Fx_Default
                                        Case 0.5 To 1.5
                                            Berechnung_Fx = 0.35
                                        Case 1.5 To 2.5
                                            Berechnung_Fx = 0.45
                                        Case Is > 2.5
                                            Berechnung_Fx = 0.5
                                    End Select
                            End Select

                        ' Usage 2 and 4 add a third key, Widerstand_Randdaemmung, with codes 0, 1
                        ' and 2; any other code leaves the result at 0. Example: dimension 10,
                        ' code 1 and R 2 give '8 To 16', case 1 and '1.5 To 2.5', so 0.5.
                        Case 2, 4
                            Select Case Bodenplattenmass_Ist_Fx
                                Case Is < 4
                                    ' Within each R band the factor rises with the Randdaemmung
                                    ' code, e.g. 0.55, 0.65 and 0.7 for R 1.
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.55
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.55
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.5
                                            End Select
                                        Case 1
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.65
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.6
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.6
                                            End Select
                                        Case 2
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.7
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.65
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.65
                                            End Select
                                    End Select

                                Case 4 To 8
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.5
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.5
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.45
                                            End Select
                                        Case 1
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.55
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.55
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.55
                                            End Select
                                        Case 2
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.6
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.6
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.6
                                            End Select
                                    End Select

                                Case 8 To 16
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.4
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.4
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.4
                                            End Select
                                        Case 1
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.5
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.5
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.5
                                            End Select
                                        Case 2
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.55
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.55
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.55
                                            End Select
                                    End Select

                                Case 16 To 32
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.35
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.35
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.35
                                            End Select
                                        Case 1
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.45
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.45
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.45
                                            End Select
                                        Case 2
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.5
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.5
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.5
                                            End Select
                                    End Select

                                ' Above 32 the codes give 0.35, 0.4 and 0.5 for R 1, and at most
                                ' 0.45 above R 1.5, with code 2.
                                Case Is > 32
                                    Select Case Widerstand_Randdaemmung
                                        Case 0
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.35
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.3
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.3
                                            End Select
                                        Case 1
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.4
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.4
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.4
                                            End Select
                                        Case 2
                                            Select Case R_Wert
                                                Case Is <= 0.5
                                                    Berechnung_Fx = Fx_Default
                                                Case 0.5 To 1.5
                                                    Berechnung_Fx = 0.5
                                                Case 1.5 To 2.5
                                                    Berechnung_Fx = 0.45
                                                Case Is > 2.5
                                                    Berechnung_Fx = 0.45
                                            End Select
                                    End Select
                            End Select
                    End Select
            End Select

        Else
            ' Reached when perimeter, area or UWert is not positive; Berechnung then gets FX 0, so
            ' FXUA and FXUA_Referenz become 0 while the surcharge parts of FXUA_UWB and
            ' FXUA_UWB_Referenz remain.
            Berechnung_Fx = 0
        End If


    End Function

End Class
