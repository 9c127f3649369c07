' Computes, for one zone, an annual energy figure from the usable floor area, the selector DLL_Art
' and the zone's balance share. It spreads that figure over the months by day count and converts
' it with a factor into a primary-energy result. Callers fill Konstante, DLL_Zone,
' DLL_Nutzflaeche, DLL_Art and DLL_Referenzgebaeude, then call Berechnung once per usage kind.
' Each call writes that kind's BW, HW and p results into DLL_Zone_Ergebnisse and leaves the other
' kind's fields as they were. Nullnummer supplies the zeroed month-and-year records that reset
' results before they are filled, and for a reference building the results stay zero.
Imports System.Math
Imports DLL_Structure
Imports DLL_Structure.Class_Structure
Imports DLL_Structure.Class_Eingabe_Datenpunkte
Imports DLL_Structure.Class_Eingabe_Datenpunkte.DLL_Datenpunkte

Public Class Class_18599_7_2014_WB

    ''' <summary>
    ''' Selects which result set Berechnung fills; Normal and Wohneinheiten are aliases of Nutz and
    ''' WE, so either name reaches the same Case.
    ''' </summary>
    Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        WE = 2
        Wohneinheiten = WE
    End Enum

    ''' <summary>
    ''' Must be filled before Berechnung runs: it supplies the day count of each month and the
    ''' factor table read at index 10.
    ''' </summary>
    Public Konstante As VarKonstante

    ''' <summary>
    ''' Input zone; its Bilanzanteil_Normal or Bilanzanteil_WE scales the annual figure, and its
    ''' Q_c_b values are copied through unchanged.
    ''' </summary>
    Public DLL_Zone As VarZonen
    ''' <summary>
    ''' Output record; a Berechnung call overwrites both Q_c_b values and only the BW, HW and p
    ''' fields of the requested usage.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As VarKlimaErgebnisse

    ''' <summary>
    ''' When True, the chosen usage's BW, HW and p results end up all zero.
    ''' </summary>
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_Wohnbau As Boolean = False

    Public DLL_Nutzflaeche As Single
    ''' <summary>
    ''' Compared only with the whole numbers 0 to 4; any other value, including a fraction such as
    ''' 1.5, matches no Case and leaves the annual figure at the zero set by the reset.
    ''' </summary>
    Public DLL_Art As Single

    Public Sub Clear()


    End Sub

    ''' <summary>
    ''' Runs the calculation for one usage kind in this order: copy the Q_c_b values, reset the
    ''' three result sets for that usage, then, unless this is a reference building, compute the
    ''' annual BW value, split it into months, copy it to HW and scale it into p.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)


        With DLL_Zone
            ' Both Q_c_b values are copied on every call, whatever Nutzung is; a Nutzung other
            ' than 1 or 2 does nothing beyond this copy.
            DLL_Zone_Ergebnisse.Q_c_b_Normal = .Q_c_b_Normal
            DLL_Zone_Ergebnisse.Q_c_b_WE = .Q_c_b_WE

            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Resetting first makes a DLL_Art with no matching Case, or a reference
                    ' building, yield zeros instead of values left over from an earlier call.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_p_Normal = Nullnummer(0)

                    If DLL_Referenzgebaeude = False Then

                        ' The annual value is multiplier × area × balance share. Example: DLL_Art
                        ' 2, DLL_Nutzflaeche 100 and Bilanzanteil_Normal 0.5 give 4 × 100 × 0.5 =
                        ' 200. DLL_Art 0 gives 0 whatever the area is.
                        Select Case DLL_Art
                            Case Is = 0 : DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = 0 * DLL_Zone.Bilanzanteil_Normal
                            Case Is = 1 : DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = 6 * DLL_Nutzflaeche * DLL_Zone.Bilanzanteil_Normal
                            Case Is = 2 : DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = 4 * DLL_Nutzflaeche * DLL_Zone.Bilanzanteil_Normal
                            Case Is = 3 : DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = 1 * DLL_Nutzflaeche * DLL_Zone.Bilanzanteil_Normal
                            Case Is = 4 : DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = 7 * DLL_Nutzflaeche * DLL_Zone.Bilanzanteil_Normal
                        End Select

                        ' The months are derived from Jahr, so Jahr must be set first. Each month
                        ' gets Jahr / 365 × its day count; with 200 and a 31-day January that is
                        ' about 16.99. The twelve months add back up to Jahr only when the
                        ' Anzahl_Tage values total 365.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.Januar
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.Februar
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.Maerz
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.April
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.Mai
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.Juni
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.Juli
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.August
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.September
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.Oktober
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.November
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr / 365 * Konstante.Anzahl_Tage.Dezember


                        ' Entry 10 of the factor table converts the BW figure into the p figure;
                        ' Konstante.Primaerenergiefaktor needs at least eleven entries or this
                        ' read fails.
                        Dim PE_Faktor_Erneuerbarer_Anteil As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' HW takes the same annual and monthly values as BW.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal
                        ' Primary energy is BW times the factor, field by field; with Jahr 200 and
                        ' a factor of 0.5, Q_c_p_Normal.Jahr becomes 100. The monthly lines read
                        ' the BW months, so this block must follow the monthly split.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.April = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.August = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.September = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.November = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember * PE_Faktor_Erneuerbarer_Anteil

                    End If


                    ' Reference building: all three Normal result sets are set to zero.
                    If DLL_Referenzgebaeude = True Then
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_Normal = Nullnummer(0)
                    End If

                ' Follows the same steps as the Nutz branch, but uses Bilanzanteil_WE and writes
                ' only the _WE fields.
                Case VarNutzung.WE
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_p_WE = Nullnummer(0)

                    If DLL_Referenzgebaeude = False Then



                        ' Uses the same multipliers as the Normal branch; for example, DLL_Art 4,
                        ' area 50 and Bilanzanteil_WE 1 give 7 × 50 × 1 = 350.
                        Select Case DLL_Art
                            Case Is = 0 : DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = 0 * DLL_Zone.Bilanzanteil_WE
                            Case Is = 1 : DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = 6 * DLL_Nutzflaeche * DLL_Zone.Bilanzanteil_WE
                            Case Is = 2 : DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = 4 * DLL_Nutzflaeche * DLL_Zone.Bilanzanteil_WE
                            Case Is = 3 : DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = 1 * DLL_Nutzflaeche * DLL_Zone.Bilanzanteil_WE
                            Case Is = 4 : DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = 7 * DLL_Nutzflaeche * DLL_Zone.Bilanzanteil_WE
                        End Select

                        ' Monthly split by day count, as for Normal; it relies on Jahr having been
                        ' set just above.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.Januar
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.Februar
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.Maerz
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.April
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.Mai
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.Juni
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.Juli
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.August
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.September
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.Oktober
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.November
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr / 365 * Konstante.Anzahl_Tage.Dezember


                        ' Reads the same factor entry as the Normal branch, so both usages are
                        ' converted with one factor.
                        Dim PE_Faktor_Erneuerbarer_Anteil As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = DLL_Zone_Ergebnisse.Q_c_f_BW_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Januar = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Februar = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.April = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Mai = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Juni = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Juli = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.August = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.September = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.November = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November * PE_Faktor_Erneuerbarer_Anteil
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember * PE_Faktor_Erneuerbarer_Anteil

                    End If


                    ' Reference building: all three WE result sets are set to zero.
                    If DLL_Referenzgebaeude = True Then
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_c_p_WE = Nullnummer(0)
                    End If


            End Select
        End With

    End Sub
    ''' <summary>
    ''' Builds a VarErgebnisse with all twelve months and Jahr set to Wert, using the function's
    ''' implicit return variable in the With block; here it is only called with 0 to reset result
    ''' sets.
    ''' </summary>
    Function Nullnummer(ByVal Wert As Single) As VarErgebnisse

        With Nullnummer
            .Januar = Wert
            .Februar = Wert
            .Maerz = Wert
            .April = Wert
            .Mai = Wert
            .Juni = Wert
            .Juli = Wert
            .August = Wert
            .September = Wert
            .Oktober = Wert
            .November = Wert
            .Dezember = Wert
            .Jahr = Wert
        End With

    End Function

End Class
