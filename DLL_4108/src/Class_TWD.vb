' Computes losses and monthly solar results for a TWD record held in DLL_TWD and writes them into
' the same structure. Berechnung first clears the outputs with zeros and Nullnummer. Then, for an
' active record with a non-empty Bezeichnung, it sets labels from the direction and surface codes
' and computes UA, FXUA and FXUA_UWB from Flaeche, UWert and the entered Faktor_Fx. It calls
' Strahlung once with the actual U value and once with the reference U value. Strahlung reads
' direction-dependent solar values from Konstante, so Konstante must be filled before Berechnung
' runs.
Option Strict Off
Option Explicit On

Public Class Class_TWD
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    Public DLL_TWD As DLL_Structure.Class_Structure.VarBTTWD
    ''' <summary>
    ''' Surcharge per square metre of Flaeche, added to FXUA to give FXUA_UWB; the reference uses a
    ''' fixed 0.05 instead.
    ''' </summary>
    Public DLL_UWB As Single
    Public Sub Clear()

    End Sub

    Public Sub Berechnung()

        With DLL_TWD
            .UA = 0
            .FXUA = 0
            .FX = 0
            .FXUA_UWB = 0
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Bezeichnungszusatz = ""

            ' Nullnummer(0) gives a result with every month, Jahr and Value at zero, so a skipped
            ' record reports no solar results.
            .Solar_Ergebnisse = Nullnummer(0)

            .UWert_Referenz = 0
            .UA_Referenz = 0
            .FXUA_Referenz = 0
            .FXUA_UWB_Referenz = 0
            .Solar_Ergebnisse_Referenz = Nullnummer(0)

            If (.Aktiv = True) And Not (.Bezeichnung = "") Then
                .Zone_Bauteillage_Lang = "1 / A"

                ' FX is not derived here but copied from the entered Faktor_Fx.
                .FX = .Faktor_Fx


                ' Direction codes run from -7 to 0. Any other value leaves both labels empty and
                ' also matches no branch in Strahlung.
                Select Case .Himmelsrichtung
                    Case -7
                        .Himmelsrichtung_Kurz = "N"
                        .Himmelsrichtung_Lang = My.Settings.HR_Nord
                    Case -6
                        .Himmelsrichtung_Kurz = "W"
                        .Himmelsrichtung_Lang = My.Settings.HR_West
                    Case -5
                        .Himmelsrichtung_Kurz = "S"
                        .Himmelsrichtung_Lang = My.Settings.HR_Sued
                    Case -4
                        .Himmelsrichtung_Kurz = "O"
                        .Himmelsrichtung_Lang = My.Settings.HR_Ost
                    Case -3
                        .Himmelsrichtung_Kurz = "NW"
                        .Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                    Case -2
                        .Himmelsrichtung_Kurz = "SW"
                        .Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                    Case -1
                        .Himmelsrichtung_Kurz = "NO"
                        .Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                    Case 0
                        .Himmelsrichtung_Kurz = "SO"
                        .Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
                End Select


                Select Case .Oberflaeche
                    Case 0
                        .Absorptionsgrad_Lang = My.Settings.Beschriftung_TWD_Oberflaeche_1
                    Case 1
                        .Absorptionsgrad_Lang = My.Settings.Beschriftung_TWD_Oberflaeche_2
                    Case 2
                        .Absorptionsgrad_Lang = My.Settings.Beschriftung_TWD_Oberflaeche_3
                    Case 3
                        .Absorptionsgrad_Lang = My.Settings.Beschriftung_TWD_Oberflaeche_4
                    Case 4
                        .Absorptionsgrad_Lang = My.Settings.Beschriftung_TWD_Oberflaeche_5
                End Select

                'Ergebnisse
                .UA = (.Flaeche) * .UWert
                .FXUA = .UA * .FX
                .FXUA_UWB = .FXUA + (.Flaeche) * DLL_UWB
                ' Abstralungskoeffizient is five times Emissionsgrad, so 0.9 gives 4.5. It must be
                ' set before the Strahlung calls, which take it as input.
                .Abstralungskoeffizient = 5 * .Emissionsgrad

                'Solar
                .Solar_Ergebnisse = Strahlung(.Himmelsrichtung, .Flaeche, .UWert, .UeWert, .Energiedurchlassgrad, .RSI, .Absorptionskoeffizient, .Formfaktor, .Abstralungskoeffizient, .Temperaturdifferenz, .Verschattung, .Rahmenanteil)

                'Referenzwerte
                .UWert_Referenz = .UWert
                ' UWert_Referenz equals UWert, so reference UA and FXUA match the actual ones and
                ' both Strahlung calls get identical inputs. Only FXUA_UWB_Referenz differs, using
                ' 0.05 in place of DLL_UWB.
                .UA_Referenz = .Flaeche * .UWert_Referenz
                .FXUA_Referenz = .UA_Referenz * .FX
                .FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche) * 0.05

                'Solar
                .Solar_Ergebnisse_Referenz = Strahlung(.Himmelsrichtung, .Flaeche, .UWert_Referenz, .UeWert, .Energiedurchlassgrad, .RSI, .Absorptionskoeffizient, .Formfaktor, .Abstralungskoeffizient, .Temperaturdifferenz, .Verschattung, .Rahmenanteil)

            End If


        End With

    End Sub

    ''' <summary>
    ''' Each month is (FSi times that month's solar value minus a loss term that is the same every
    ''' month), multiplied by a fixed month factor. Flaeche 10, Verschattung 0.9, Rahmenanteil 1,
    ''' Absorptionskoeffizient 0.9, Energiedurchlassgrad 0.5 and UWert/UeWert 0.5 give FSi 2.025.
    ''' UWert 0.5, Formfaktor 0.5, RSI 0.13, Abstralungskoeffizient 4.5 and Temperaturdifferenz 10
    ''' give a loss of 14.625. January solar 30 then yields (60.75 − 14.625) × 0.744 ≈ 34.32, and
    ''' results can go negative. Any exception is discarded, returning the months assigned so far.
    ''' </summary>
    Function Strahlung(ByVal Himmelsrichtung As Single, ByVal Flaeche As Single, ByVal UWert As Single, ByVal UeWert As Single, ByVal Energiedurchlassgrad As Single, ByVal RSI As Single, ByVal Absorptionskoeffizient As Single, ByVal Formfaktor As Single, ByVal Abstralungskoeffizient As Single, ByVal Temperaturdifferenz As Single, ByVal Verschattung As Single, ByVal Rahmenanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        Try
            Dim FSi As Single
            Dim Solar As DLL_Structure.Class_Structure.VarErgebnisse

            'Bauteilrichtung
            Select Case Himmelsrichtung
                Case -7
                    Solar = Konstante.Klimazone.N.Solar_90
                Case -6
                    Solar = Konstante.Klimazone.W.Solar_90
                Case -5
                    Solar = Konstante.Klimazone.S.Solar_90
                Case -4
                    Solar = Konstante.Klimazone.O.Solar_90
                Case -3
                    Solar = Konstante.Klimazone.NW.Solar_90
                Case -2
                    Solar = Konstante.Klimazone.SW.Solar_90
                Case -1
                    Solar = Konstante.Klimazone.NO.Solar_90
                Case 0
                    Solar = Konstante.Klimazone.SO.Solar_90
            End Select
            FSi = (Flaeche * Verschattung * Rahmenanteil * Absorptionskoeffizient * Energiedurchlassgrad * (UWert / UeWert))

            Strahlung.Januar = (FSi * Solar.Januar - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.744
            Strahlung.Februar = (FSi * Solar.Februar - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.672
            Strahlung.Maerz = (FSi * Solar.Maerz - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.744
            Strahlung.April = (FSi * Solar.April - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.72
            Strahlung.Mai = (FSi * Solar.Mai - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.744
            Strahlung.Juni = (FSi * Solar.Juni - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.72
            Strahlung.Juli = (FSi * Solar.Juli - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.744
            Strahlung.August = (FSi * Solar.August - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.744
            Strahlung.September = (FSi * Solar.September - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.72
            Strahlung.Oktober = (FSi * Solar.Oktober - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.744
            Strahlung.November = (FSi * Solar.November - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.72
            Strahlung.Dezember = (FSi * Solar.Dezember - UWert * Flaeche * Formfaktor * RSI * Abstralungskoeffizient * Temperaturdifferenz) * 0.744

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Fills all twelve months and Value with Wert and sets Jahr to their sum, so Nullnummer(2)
    ''' gives Jahr 24.
    ''' </summary>
    Function Nullnummer(ByVal Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse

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
        Nullnummer.Jahr = Nullnummer.Januar + Nullnummer.Februar + Nullnummer.Maerz + Nullnummer.April + Nullnummer.Mai + Nullnummer.Juni + Nullnummer.Juli + Nullnummer.August + Nullnummer.September + Nullnummer.Oktober + Nullnummer.November + Nullnummer.Dezember
        Nullnummer.Value = Wert

    End Function

End Class
