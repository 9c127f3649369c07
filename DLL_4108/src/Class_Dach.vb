' Computes the heat-loss and compliance results for one roof element held in DLL_Bauteil and
' writes them back onto that same element. Berechnung first resets the derived fields. It then
' fills labels, surface resistances, the orientation text, area-times-U products against a fixed
' reference U-value, a component-method check and a minimum-insulation check, but only for an
' active element with a non-empty name. For opaque elements it calls OpakBerechnung, which
' interpolates the climate solar tables in Konstante by tilt and turns them into twelve monthly
' values. Nullnummer builds a constant result for every month, and Jahressumme adds up the twelve
' months. Konstante and DLL_UWB must be assigned before Berechnung runs, because it reads both.
Imports System.Math
Imports DLL_Structure.Class_Structure

Public Class Class_Dach


    ''' <summary>
    ''' Read only by OpakBerechnung, which takes the horizontal table and the per-orientation tilt
    ''' tables from Klimazone, so it must be filled before Berechnung runs on any element with Opak
    ''' = 1.
    ''' </summary>
    Public Konstante As VarKonstante

    ''' <summary>
    ''' Serves as both input and output: Berechnung reads the entered values from it and overwrites
    ''' its derived fields in place.
    ''' </summary>
    Public DLL_Bauteil As VarBT
    ''' <summary>
    ''' A per-square-metre surcharge on the net area, added into FXUA_UWB and FXUA_UWB_EnEV. The
    ''' reference side uses a fixed 0.05 instead.
    ''' </summary>
    Public DLL_UWB As Single


    Public Sub Clear()
    End Sub
    ''' <summary>
    ''' Needs DLL_Bauteil, DLL_UWB and Konstante to be set first. The order of steps matters: RSE
    ''' and Neigung are settled before OpakBerechnung reads them, and UWert_Referenz is set before
    ''' the reference opaque result is computed.
    ''' </summary>
    Public Sub Berechnung()



        '------------------------------------------
        With DLL_Bauteil

            ' These resets run before the activity check, so an element that is inactive or has an
            ' empty Bezeichnung ends with these fields at zero or empty rather than keeping
            ' results from an earlier run.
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

            ' Only Nutzungsart 0 is handled in each Select below. Any other value leaves the
            ' labels empty and FX at 0 from the reset, so FXUA and FXUA_Referenz come out as 0.
            If .Aktiv = True And .Bezeichnung <> "" Then
                '--------------------------------------------------
                '  NUTZUNG
                '--------------------------------------------------
                Select Case .Nutzungsart
                    Case 0 : .Nutzungsart_Lang = My.Settings.Beschriftung_Dach_Nutzung_1
                End Select
                '--------------------------------------------------
                If .Bauteilaufbauten = 0 Then
                    ' Fixed surface resistances apply when no build-up is linked; otherwise the
                    ' build-up supplies them. RSE feeds the monthly opaque formula, and both are
                    ' subtracted in the minimum R-value check further down.
                    .RSI = 0.1
                    .RSE = 0.04
                Else
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If

                If .Bauteilaufbauten = 0 Then
                Else
                    ' With a linked build-up, the U-value entered on the element is replaced by
                    ' the build-up's value; without one it is kept as entered.
                    .UWert = .UWert_Bauteilaufbauten
                End If

                '--------------------------------------------------
                ' Temperaturfaktor
                '--------------------------------------------------
                Select Case .Nutzungsart
                    ' Nutzungsart 0 gets a factor of 1. Every other value keeps the 0 from the
                    ' reset, which zeroes every FX product below.
                    Case 0 : .FX = 1
                End Select
                '--------------------------------------------------
                '  HIMMELSRICHTUNG
                '--------------------------------------------------
                Select Case .Nutzungsart
                    Case 0
                        ' The label and OpakBerechnung below both use Himmelsrichtung plus
                        ' Himmelsrichtung_Offset. Only case -8 (horizontal) also writes Neigung = 0
                        ' onto the element, before the solar step reads it.
                        Select Case .Himmelsrichtung + .Himmelsrichtung_Offset
                            Case -8 : .Himmelsrichtung_Kurz = "HOR" : .Himmelsrichtung_Lang = My.Settings.HR_Horizontal : .Neigung = 0
                            Case -7 : .Himmelsrichtung_Kurz = "N" : .Himmelsrichtung_Lang = My.Settings.HR_Nord
                            Case -6 : .Himmelsrichtung_Kurz = "W" : .Himmelsrichtung_Lang = My.Settings.HR_West
                            Case -5 : .Himmelsrichtung_Kurz = "S" : .Himmelsrichtung_Lang = My.Settings.HR_Sued
                            Case -4 : .Himmelsrichtung_Kurz = "O" : .Himmelsrichtung_Lang = My.Settings.HR_Ost
                            Case -3 : .Himmelsrichtung_Kurz = "NW" : .Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                            Case -2 : .Himmelsrichtung_Kurz = "SW" : .Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                            Case -1 : .Himmelsrichtung_Kurz = "NO" : .Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                            ' A sum outside -8 to 0 matches no case, so both labels stay empty,
                            ' and OpakBerechnung then loads no solar table for it.
                            Case 0 : .Himmelsrichtung_Kurz = "SO" : .Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
                        End Select
                End Select
                '--------------------------------------------------
                .Himmelsrichtung_XML = .Himmelsrichtung_Kurz
                ' The XML fields are fixed for a roof: outside air as the adjacent medium, and
                ' both flags false.
                .Medium_XML = "Aussenluft"
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"
                '--------------------------------------------------
                ' Ergebnisse
                '--------------------------------------------------
                ' Opak
                Select Case .Opak
                    Case 0
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Nein
                        ' A non-opaque element gets zero in every month and in Jahr, for both the
                        ' actual and the reference result.
                        .OpakErgebnisse = Nullnummer(0)
                        .OpakErgebnisse_Referenz = Nullnummer(0)
                    Case 1
                        .Opak_Lang = My.Settings.Beschriftung_Opak_Ja
                        ' The reference values follow below, once UWert_Referenz is set.
                        .OpakErgebnisse = OpakBerechnung(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset, .UWert, .Flaeche, .Abzugsflaeche, .RSE)
                End Select
                '------------------------------------------------------------------------------
                ' AUSWERTUNG
                '------------------------------------------------------------------------------
                .Zone_Bauteillage_Lang = .Zone1 & " / A"
                '------------------------------------------------------------------------------
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                .FXUA = .UA * .FX
                ' Example: Flaeche 100, Abzugsflaeche 10, UWert 0.25, FX 1, DLL_UWB 0.1 gives UA =
                ' 90 * 0.25 = 22.5, FXUA = 22.5 and FXUA_UWB = 22.5 + 90 * 0.1 = 31.5. The EnEV
                ' line below expands the same product and gives the same 31.5.
                .FXUA_UWB = .FXUA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
                .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX + (.Flaeche - .Abzugsflaeche) * DLL_UWB

                ' The reference element always uses U = 0.2 whatever was entered. For a net area
                ' of 90 that gives UA_Referenz = 18 and, with FX 1, FXUA_UWB_Referenz = 18 + 90 *
                ' 0.05 = 22.5.
                .UWert_Referenz = 0.2
                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                ' This runs only for Opak = 1. For Opak = 0 the zero result set earlier stays in
                ' place.
                If .Opak = 1 Then .OpakErgebnisse_Referenz = OpakBerechnung(.Neigung, .Himmelsrichtung + .Himmelsrichtung_Offset, .UWert_Referenz, .Flaeche, .Abzugsflaeche, .RSE)
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche - .Abzugsflaeche) * 0.05
                .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX + (.Flaeche - .Abzugsflaeche) * 0.05
                '------------------------------------------------------------------------------
                ' FORMBLATT Aufteilung [1.4.2]
                '------------------------------------------------------------------------------
                Dim UWert_Referenz_Bauteil As Single
                Dim Mindest_RWert As Single
                Dim RWert_Ist As Single

                'bauteilverfahren 
                Select Case .Bauteilverfahren
                    'Solltabelle bauteilverfahren
                    Case 0
                        ' Code 0 carries no requirement, so only the actual U-value is shown.
                        ' Codes 21 to 24 compare against 0.24 and code 25 against 0.2. Any other
                        ' code matches no case and writes none of the three fields.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"

                    Case 21 To 24
                        UWert_Referenz_Bauteil = 0.24
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Referenz_Bauteil, 2).ToString
                        ' The comparison uses the unrounded U-value. So 0.244 displays as 0.24 yet
                        ' is rated against the limit of 0.24 as not met.
                        If .UWert <= UWert_Referenz_Bauteil Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                    Case 25
                        UWert_Referenz_Bauteil = 0.2
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Referenz_Bauteil, 2).ToString
                        If .UWert <= UWert_Referenz_Bauteil Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select

                'Mindestwärmeschutz
                If .UWert > 0 Then
                    ' The guard keeps a zero or negative U-value out of the division and shows
                    ' dashes instead. Example: U 0.25, RSI 0.1, RSE 0.04 gives 4 - 0.14 = 3.86,
                    ' which is at least 1.2 and therefore met.
                    RWert_Ist = 1 / .UWert - .RSI - .RSE

                    ' Only Nutzungsart 0 writes the three minimum-insulation fields. Any other
                    ' usage leaves them as they were before the call.
                    Select Case .Nutzungsart
                        Case 0
                            Mindest_RWert = 1.2


                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(RWert_Ist, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(Mindest_RWert, 2).ToString
                            If RWert_Ist >= Mindest_RWert Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If

                    End Select
                Else
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If

            End If


        End With

    End Sub
    ''' <summary>
    ''' Expects a tilt in degrees from 0 to 90 and an orientation code from -8 to 0, matching the
    ''' codes Berechnung uses. It returns monthly values only and sets neither Jahr nor Value. Any
    ''' exception is caught and discarded, and the function then returns whatever months were
    ''' assigned before the failure.
    ''' </summary>
    Function OpakBerechnung(ByVal Neigung As Single, ByVal Himmelsrichtung As Single, ByVal U_Wert As Single, ByVal Flaeche As Single, ByVal Abzugsflaeche As Single, ByVal RSE As Single) As VarErgebnisse
        Try
            Dim Solar As VarSolar
            Dim Solar_Interpoliert As VarErgebnisse
            Dim d As Single
            Dim e As Single
            Dim Neigung_Unten As VarErgebnisse
            Dim Neigung_Oben As VarErgebnisse
            '------------------------------------------------------
            Select Case Himmelsrichtung
                ' Only the orientation codes below load tables. Horizontal (-8) loads only
                ' Solar_0. Any other code leaves Solar at its initial values.
                Case -8 ' Horizontal
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                Case -7 ' Nord
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.N.Solar_90
                Case -1 ' Nord Ost
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NO.Solar_90
                Case -3 ' Nord West
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NW.Solar_90
                Case -4 ' Ost
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.O.Solar_90
                Case -6 ' West
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.W.Solar_90
                Case 0 ' SOst
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SO.Solar_90
                Case -2 ' SWest
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SW.Solar_90
                Case -5 ' SUED
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.S.Solar_90
            End Select
            '------------------------------------------------------
            '------------Interpolation-----------------------------
            '------------------------------------------------------
            If Neigung >= 0 And Neigung <= 30 Then
                d = 30
                e = 0
                Neigung_Unten = Solar.Solar_0
                Neigung_Oben = Solar.Solar_30
            End If
            If Neigung > 30 And Neigung <= 45 Then
                d = 15
                e = 30
                Neigung_Unten = Solar.Solar_30
                Neigung_Oben = Solar.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then
                d = 15
                e = 45
                Neigung_Unten = Solar.Solar_45
                Neigung_Oben = Solar.Solar_60
            End If
            If Neigung > 60 And Neigung <= 90 Then
                d = 30
                e = 60
                Neigung_Unten = Solar.Solar_60
                Neigung_Oben = Solar.Solar_90
            End If
            ' Linear interpolation between the band ends. Example: tilt 40 falls in the 30 to 45
            ' band (d 15, e 30). If Solar_30 January is 30 and Solar_45 is 36, the result is 30 -
            ' (30 - 36) / 15 * 10 = 34.
            Solar_Interpoliert.Januar = Neigung_Unten.Januar - (Neigung_Unten.Januar - Neigung_Oben.Januar) / d * ((Neigung) - e)
            Solar_Interpoliert.Februar = Neigung_Unten.Februar - (Neigung_Unten.Februar - Neigung_Oben.Februar) / d * ((Neigung) - e)
            Solar_Interpoliert.Maerz = Neigung_Unten.Maerz - (Neigung_Unten.Maerz - Neigung_Oben.Maerz) / d * ((Neigung) - e)
            Solar_Interpoliert.April = Neigung_Unten.April - (Neigung_Unten.April - Neigung_Oben.April) / d * ((Neigung) - e)
            Solar_Interpoliert.Mai = Neigung_Unten.Mai - (Neigung_Unten.Mai - Neigung_Oben.Mai) / d * ((Neigung) - e)
            Solar_Interpoliert.Juni = Neigung_Unten.Juni - (Neigung_Unten.Juni - Neigung_Oben.Juni) / d * ((Neigung) - e)
            Solar_Interpoliert.Juli = Neigung_Unten.Juli - (Neigung_Unten.Juli - Neigung_Oben.Juli) / d * ((Neigung) - e)
            Solar_Interpoliert.August = Neigung_Unten.August - (Neigung_Unten.August - Neigung_Oben.August) / d * ((Neigung) - e)
            Solar_Interpoliert.September = Neigung_Unten.September - (Neigung_Unten.September - Neigung_Oben.September) / d * ((Neigung) - e)
            Solar_Interpoliert.Oktober = Neigung_Unten.Oktober - (Neigung_Unten.Oktober - Neigung_Oben.Oktober) / d * ((Neigung) - e)
            Solar_Interpoliert.November = Neigung_Unten.November - (Neigung_Unten.November - Neigung_Oben.November) / d * ((Neigung) - e)
            Solar_Interpoliert.Dezember = Neigung_Unten.Dezember - (Neigung_Unten.Dezember - Neigung_Oben.Dezember) / d * ((Neigung) - e)

            OpakBerechnung.Januar = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.Januar / 2 - 20) * 0.744)
            OpakBerechnung.Februar = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.Februar / 2 - 20) * 0.672)
            OpakBerechnung.Maerz = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.Maerz / 2 - 20) * 0.744)
            OpakBerechnung.April = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.April / 2 - 20) * 0.72)
            OpakBerechnung.Mai = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.Mai / 2 - 20) * 0.744)
            OpakBerechnung.Juni = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.Juni / 2 - 20) * 0.72)
            OpakBerechnung.Juli = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.Juli / 2 - 20) * 0.744)
            OpakBerechnung.August = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.August / 2 - 20) * 0.744)
            OpakBerechnung.September = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.September / 2 - 20) * 0.72)
            OpakBerechnung.Oktober = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.Oktober / 2 - 20) * 0.744)
            OpakBerechnung.November = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.November / 2 - 20) * 0.72)
            OpakBerechnung.Dezember = CSng(U_Wert * (Flaeche - Abzugsflaeche) * RSE * (Solar_Interpoliert.Dezember / 2 - 20) * 0.744)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Every month and Value receive Wert, and Jahr is the sum of the twelve, so Jahr = 12 * Wert.
    ''' Berechnung calls this with 0 for non-opaque elements.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As VarErgebnisse
        Nullnummer.Januar = Wert
        Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert
        Nullnummer.April = Wert
        Nullnummer.Mai = Wert
        Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert
        Nullnummer.August = Wert
        Nullnummer.September = Wert
        Nullnummer.Oktober = Wert
        Nullnummer.November = Wert
        Nullnummer.Dezember = Wert
        Nullnummer.Jahr = (Nullnummer.Januar + Nullnummer.Februar + Nullnummer.Maerz + Nullnummer.April +
                           Nullnummer.Mai + Nullnummer.Juni + Nullnummer.Juli + Nullnummer.August +
                           Nullnummer.September + Nullnummer.Oktober + Nullnummer.November + Nullnummer.Dezember)
        Nullnummer.Value = Wert

    End Function
    ''' <summary>
    ''' Adds only the twelve monthly fields and ignores Jahr. It therefore also gives a yearly total
    ''' for an OpakBerechnung result, which sets no Jahr of its own.
    ''' </summary>
    Public Function Jahressumme(ByVal Wert As VarErgebnisse) As Single
        Jahressumme = (Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli +
                       Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember)
    End Function
End Class
