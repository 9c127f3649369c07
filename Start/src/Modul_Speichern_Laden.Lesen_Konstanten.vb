' Reads stored constant records back into VB_Konstante. Each private reader receives one value
' string with its running number, layer number, subtype and element number, and writes it into the
' matching field of the element selected by BauteilNr. Numeric text passes through
' XML_Laden_Single, while a few text fields take Wert directly. Climate keys are decoded
' arithmetically into month, tilt and direction and routed through Solarwert_Setzen and
' Monatswert_Setzen, which take structures ByRef so their writes reach the passed member. No
' reader uses SchichtNr, and any subtype or running number without a matching Case falls through
' and is ignored.
Imports System.Windows.Forms
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Module Modul_Speichern_Laden

#Region "Einlesen .PGK Konstanten"

    ''' <summary>
    ''' Reads primary energy factor, emission factor and price keys under subtype "00"; running
    ''' numbers 13 and 14 have no case and are skipped.
    ''' </summary>
    Private Sub Datensatz_Lesen_Konstanten_PE_Faktoren(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        ' BauteilNr is a Single, so it is converted to an integer index before the array element
        ' is selected.
        With VB_Konstante.Primaerenergiefaktor(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        ' Number 1 is matched but deliberately does nothing, so that key is
                        ' consumed without changing the element.
                        Case 1

                        Case 2 : .PE_Faktor_Insgesamt = XML_Laden_Single(Wert)
                        Case 3 : .PE_Faktor_Erneuerbarer_Anteil = XML_Laden_Single(Wert)
                        Case 4 : .Faktor_fHS_HI = XML_Laden_Single(Wert)
                        Case 5 : .Faktor_CO2 = XML_Laden_Single(Wert)
                        Case 6 : .Faktor_SO2 = XML_Laden_Single(Wert)
                        Case 7 : .Faktor_NO2 = XML_Laden_Single(Wert)
                        Case 8 : .Faktor_CO = XML_Laden_Single(Wert)
                        Case 9 : .Grundpreis = XML_Laden_Single(Wert)
                        Case 10 : .Verbrauchskosten = XML_Laden_Single(Wert)
                        Case 11 : .Heizwert = XML_Laden_Single(Wert)
                        ' Einheit and PE_Faktor_eigener_Wert take Wert directly, without the
                        ' XML_Laden_Single conversion used for the numeric keys.
                        Case 12 : .Einheit = Wert
                        Case 15 : .PE_Faktor_eigener_Wert = Wert
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Reads glazing keys; running numbers 6 to 23 fill GWert_tot(1) to GWert_tot(17), with number
    ''' 19 interrupting the sequence.
    ''' </summary>
    Private Sub Datensatz_Lesen_Konstanten_Verglasung(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_Konstante.Verglasung(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Name = Wert
                        Case 2 : .UWert = XML_Laden_Single(Wert)
                        Case 3 : .GWert = XML_Laden_Single(Wert)
                        Case 4 : .Teta_D65 = XML_Laden_Single(Wert)
                        Case 5 : .Teta_e = XML_Laden_Single(Wert)
                        ' For numbers 6 to 18 the index is LaufendeNr minus 5, e.g. 6 gives
                        ' GWert_tot(1) and 18 gives GWert_tot(13).
                        Case 6 : .GWert_tot(1) = XML_Laden_Single(Wert)
                        Case 7 : .GWert_tot(2) = XML_Laden_Single(Wert)
                        Case 8 : .GWert_tot(3) = XML_Laden_Single(Wert)
                        Case 9 : .GWert_tot(4) = XML_Laden_Single(Wert)
                        Case 10 : .GWert_tot(5) = XML_Laden_Single(Wert)
                        Case 11 : .GWert_tot(6) = XML_Laden_Single(Wert)
                        Case 12 : .GWert_tot(7) = XML_Laden_Single(Wert)
                        Case 13 : .GWert_tot(8) = XML_Laden_Single(Wert)
                        Case 14 : .GWert_tot(9) = XML_Laden_Single(Wert)
                        Case 15 : .GWert_tot(10) = XML_Laden_Single(Wert)
                        Case 16 : .GWert_tot(11) = XML_Laden_Single(Wert)
                        Case 17 : .GWert_tot(12) = XML_Laden_Single(Wert)
                        Case 18 : .GWert_tot(13) = XML_Laden_Single(Wert)

                        ' Number 19 is text, so from 20 onward the index becomes LaufendeNr minus
                        ' 6, e.g. 20 gives GWert_tot(14).
                        Case 19 : .Sonnenschutzverglasung = Wert
                        Case 20 : .GWert_tot(14) = XML_Laden_Single(Wert)
                        Case 21 : .GWert_tot(15) = XML_Laden_Single(Wert)
                        Case 22 : .GWert_tot(16) = XML_Laden_Single(Wert)
                        Case 23 : .GWert_tot(17) = XML_Laden_Single(Wert)

                        Case 24 : .Glastyp = XML_Laden_Single(Wert)
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Frames store only a name and a U value; every other key is ignored.
    ''' </summary>
    Private Sub Datensatz_Lesen_Konstanten_Rahmen(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_Konstante.Rahmen(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Name = Wert
                        Case 2 : .UWert = XML_Laden_Single(Wert)
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Spacers use the same two-key layout as frames.
    ''' </summary>
    Private Sub Datensatz_Lesen_Konstanten_Abstandshalter(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        With VB_Konstante.Abstandshalter(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Name = Wert
                        Case 2 : .UWert = XML_Laden_Single(Wert)
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Reads back the climate keys written by Daten_Speichern_Klima. Group 00 holds outdoor (1 to
    ''' 13) and indoor (14 to 26) temperatures, group 01 the zone name (0), Solar_0 (1 to 13) and
    ''' then 13 values per direction and tilt in the order S, SO, SW, O, W, NW, NO, N and 30, 45,
    ''' 60, 90. Group 02 holds the radiation intensities, three values (Januar, Juli, September)
    ''' per row.
    ''' </summary>
    Private Sub Datensatz_Lesen_Konstanten_Klima(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        ' Converting once lets the range checks and the division arithmetic below work on whole
        ' numbers.
        Dim Nr As Integer = CInt(LaufendeNr)
        With VB_Konstante
            Select Case UnterTyp
                Case "00"
                    ' Numbers 1 to 13 map directly onto Monatswert_Setzen, where 13 is the year
                    ' value.
                    If Nr >= 1 And Nr <= 13 Then Monatswert_Setzen(.Klimazone.Aussentemperatur, Nr, XML_Laden_Single(Wert))
                    ' Indoor values are shifted by 13, e.g. number 20 becomes month 7, Juli.
                    If Nr >= 14 And Nr <= 26 Then Monatswert_Setzen(.Klimazone.Innentemperatur, Nr - 13, XML_Laden_Single(Wert))
                Case "01"
                    If Nr = 0 Then
                        .Klimazone.Name = Wert
                    ElseIf Nr <= 13 Then
                        Monatswert_Setzen(.Klimazone.Solar_0, Nr, XML_Laden_Single(Wert))
                    ElseIf Nr <= 429 Then
                        ' The block index 0 to 31 encodes direction as Gruppe \ 4 and tilt as
                        ' Gruppe Mod 4. For example, number 80 gives Gruppe 5 and Monat 2, so it
                        ' writes SO.Solar_45.Februar.
                        Dim Gruppe As Integer = (Nr - 14) \ 13
                        ' The remainder 0 to 12 becomes month 1 to 13; number 429 gives Gruppe 31
                        ' and Monat 13, so it writes N.Solar_90.Jahr.
                        Dim Monat As Integer = (Nr - 14) Mod 13 + 1
                        Select Case Gruppe \ 4
                            Case 0 : Solarwert_Setzen(.Klimazone.S, Gruppe Mod 4, Monat, XML_Laden_Single(Wert))
                            Case 1 : Solarwert_Setzen(.Klimazone.SO, Gruppe Mod 4, Monat, XML_Laden_Single(Wert))
                            Case 2 : Solarwert_Setzen(.Klimazone.SW, Gruppe Mod 4, Monat, XML_Laden_Single(Wert))
                            Case 3 : Solarwert_Setzen(.Klimazone.O, Gruppe Mod 4, Monat, XML_Laden_Single(Wert))
                            Case 4 : Solarwert_Setzen(.Klimazone.W, Gruppe Mod 4, Monat, XML_Laden_Single(Wert))
                            Case 5 : Solarwert_Setzen(.Klimazone.NW, Gruppe Mod 4, Monat, XML_Laden_Single(Wert))
                            Case 6 : Solarwert_Setzen(.Klimazone.NO, Gruppe Mod 4, Monat, XML_Laden_Single(Wert))
                            Case 7 : Solarwert_Setzen(.Klimazone.N, Gruppe Mod 4, Monat, XML_Laden_Single(Wert))
                        End Select
                    End If
                Case "02"
                    If Nr >= 1 And Nr <= 33 Then
                        ' Januar, Juli and September are months 1, 7 and 9.
                        Dim Monat As Integer = Choose((Nr - 1) Mod 3 + 1, 1, 7, 9)
                        With .Strahlungsintensitaet
                            ' The eleven rows of three values account for the limit of 33.
                            Select Case (Nr - 1) \ 3
                                Case 0 : Monatswert_Setzen(.Horizontal, Monat, XML_Laden_Single(Wert))
                                Case 1 : Monatswert_Setzen(.S, Monat, XML_Laden_Single(Wert))
                                Case 2 : Monatswert_Setzen(.SO, Monat, XML_Laden_Single(Wert))
                                Case 3 : Monatswert_Setzen(.SW, Monat, XML_Laden_Single(Wert))
                                Case 4 : Monatswert_Setzen(.O, Monat, XML_Laden_Single(Wert))
                                Case 5 : Monatswert_Setzen(.W, Monat, XML_Laden_Single(Wert))
                                Case 6 : Monatswert_Setzen(.NW, Monat, XML_Laden_Single(Wert))
                                Case 7 : Monatswert_Setzen(.NO, Monat, XML_Laden_Single(Wert))
                                Case 8 : Monatswert_Setzen(.N, Monat, XML_Laden_Single(Wert))
                                ' Temperatur and Diffuse are filled the same way, so only their
                                ' Januar, Juli and September values are set.
                                Case 9 : Monatswert_Setzen(.Temperatur, Monat, XML_Laden_Single(Wert))
                                Case 10 : Monatswert_Setzen(.Diffuse, Monat, XML_Laden_Single(Wert))
                            End Select
                        End With
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Neigung 0 to 3 stands for Solar_30, Solar_45, Solar_60 and Solar_90.
    ''' </summary>
    Private Sub Solarwert_Setzen(ByRef Solar As VarSolar, ByVal Neigung As Integer, ByVal Monat As Integer, ByVal Wert As Single)
        ' The tilt index comes from Gruppe Mod 4, so it is always 0 to 3 when called from the
        ' climate reader.
        Select Case Neigung
            Case 0 : Monatswert_Setzen(Solar.Solar_30, Monat, Wert)
            Case 1 : Monatswert_Setzen(Solar.Solar_45, Monat, Wert)
            Case 2 : Monatswert_Setzen(Solar.Solar_60, Monat, Wert)
            Case 3 : Monatswert_Setzen(Solar.Solar_90, Monat, Wert)
        End Select
    End Sub

    ''' <summary>
    ''' Monat 1 to 12 is Januar to Dezember and 13 the year value.
    ''' </summary>
    Private Sub Monatswert_Setzen(ByRef Werte As VarErgebnisse, ByVal Monat As Integer, ByVal Wert As Single)
        ' A month outside 1 to 13 matches no case and leaves the structure unchanged.
        Select Case Monat
            Case 1 : Werte.Januar = Wert
            Case 2 : Werte.Februar = Wert
            Case 3 : Werte.Maerz = Wert
            Case 4 : Werte.April = Wert
            Case 5 : Werte.Mai = Wert
            Case 6 : Werte.Juni = Wert
            Case 7 : Werte.Juli = Wert
            Case 8 : Werte.August = Wert
            Case 9 : Werte.September = Wert
            Case 10 : Werte.Oktober = Wert
            Case 11 : Werte.November = Wert
            Case 12 : Werte.Dezember = Wert
            Case 13 : Werte.Jahr = Wert
        End Select
    End Sub

#End Region

End Module
