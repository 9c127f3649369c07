Imports DLL_Structure

''' <summary>
''' Fills the server-room and commercial-area results of one zone in DLL_Zone_Ergebnisse from
''' DLL_Zone and Konstante. All three must be set before Berechnung is called. Every result holds
''' twelve months plus a Jahr total.
''' </summary>
Public Class Class_18599_7_2025_EZM
    ''' <summary>
    ''' Berechnung only reads this object and never writes to it. Anzahl_Tage gives the day count of
    ''' each month, which scales every monthly demand. Primaerenergiefaktor(10) gives the two
    ''' factors that turn that demand into gross and net results.
    ''' </summary>
    Public Konstante As Class_Structure.VarKonstante
    ''' <summary>
    ''' Berechnung only reads this object. Names with a leading dot inside the With block come from
    ''' here: the room flags, the areas, Luftaufbereitung_WE_eingeschaltet and the Q_c_b values. The
    ''' two Bilanzanteil shares are read by full name, and no method here writes back to it.
    ''' </summary>
    Public DLL_Zone As Class_Structure.VarZonen
    ''' <summary>
    ''' This is the only object Berechnung writes to. Every call replaces both Q_c_b fields and the
    ''' Q_c_p, Q_c_f_BW and Q_c_f_HW fields of the chosen use case. The fields of the other use case
    ''' are left as they were.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As Class_Structure.VarKlimaErgebnisse
    Public DLL_Referenzgebaeude As Boolean = False

    ''' <summary>
    ''' Each use case has two names sharing one value. Normal equals Nutz (1) and Wohneinheit equals
    ''' WE (2), so Berechnung(VarNutzung.Normal) runs exactly the Nutz branch and
    ''' Berechnung(VarNutzung.Wohneinheit) the WE branch.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        WE = 2
        Wohneinheit = WE
    End Enum

    Public Sub Clear()

    End Sub

    ''' <summary>
    ''' Each call computes one use case. Nutz touches only the _Normal results and WE only the _WE
    ''' results, so a full zone needs both calls and neither erases the other. A value outside the
    ''' enum matches no Case, and then only the Q_c_b copies below are made.
    ''' </summary>
    Public Sub Berechnung(Nutzung As VarNutzung)
        ' Names written with a leading dot inside this block, such as .Serverraum_vorhanden or
        ' .Gewerberaum_Flaeche, resolve to DLL_Zone. All other references name their object in
        ' full, so moving a line out of the block only changes how the dotted names resolve.
        With DLL_Zone

            ' These two copies run for either use case, so every call overwrites both with the
            ' current zone values.
            DLL_Zone_Ergebnisse.Q_c_b_Normal = DLL_Zone.Q_c_b_Normal
            ' Both values are taken from DLL_Zone as they are, with no Bilanzanteil share or
            ' energy factor applied. This differs from every other result this method writes.
            DLL_Zone_Ergebnisse.Q_c_b_WE = DLL_Zone.Q_c_b_WE

            ' Nutzung is compared by value, so the aliases Normal and Wohneinheit land in the same
            ' branches as Nutz and WE.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' These are reset before accumulating because the room blocks below add with
                    ' +=, and a second call would otherwise stack on the first. With no server
                    ' room and no commercial area, all three stay zero.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_p_Normal = Nullnummer(0)

                    '##### Serverraum #####
                    Dim fHS_HI_Serverraum As Single
                    Dim PE_Faktor_Erneuerbarer_Anteil_Serverraum As Single

                    Dim fHS_HI_Gewerberaum As Single
                    Dim PE_Faktor_Erneuerbarer_Anteil_Gewerberaum As Single

                    ' Daily demand is 650 × area / 365, scaled by the days of each month and the
                    ' zone's normal-use share. Example: 100 m², 31 days and share 1 give 650 × 100
                    ' / 365 × 31 ≈ 5520.5. If Anzahl_Tage sums to 365, the year totals 65000.
                    If .Serverraum_vorhanden = True Then
                        ' The reset above left Q_c_p_Normal at zero, and this block runs first, so
                        ' after these += lines the months hold the server-room share alone. The
                        ' commercial block then adds on top. An area of 0 or a Bilanzanteil_Normal
                        ' of 0 leaves every month at 0.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.April += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.August += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.September += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.November += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_Normal
                        ' Jahr is recomputed after the += lines. Jahressumme adds only the months,
                        ' so an old Jahr never feeds in.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_Normal)

                        ' Both factors come from row 10 of Primaerenergiefaktor, the same row the
                        ' commercial-area blocks read.
                        fHS_HI_Serverraum = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        PE_Faktor_Erneuerbarer_Anteil_Serverraum = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' Dividing by (PE / fHS_HI) equals Q_c_p × fHS_HI / PE. Example: Q_c_p
                        ' 5520.5, fHS_HI 1.1 and PE 2 give 3036.3. Single division does not throw.
                        ' A PE factor of 0 gives Infinity, or NaN where Q_c_p is 0. An fHS_HI of 0
                        ' with a positive PE gives 0.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar += (DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar += (DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz += (DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April += (DLL_Zone_Ergebnisse.Q_c_p_Normal.April) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai += (DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni += (DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli += (DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August += (DLL_Zone_Ergebnisse.Q_c_p_Normal.August) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September += (DLL_Zone_Ergebnisse.Q_c_p_Normal.September) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober += (DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November += (DLL_Zone_Ergebnisse.Q_c_p_Normal.November) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember += (DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum / fHS_HI_Serverraum)
                        ' Until the commercial block overwrites this result, this Jahr is the
                        ' server-room gross total.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal)

                        ' The net value is the gross value divided by fHS_HI, month by month.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, fHS_HI_Serverraum)
                    End If
                    ' Commercial areas use 50 × area / 365 per day with the same monthly split as
                    ' the server room. Example: 200 m², 30 days and share 1 give 50 × 200 / 365 ×
                    ' 30 ≈ 821.9.
                    If .Gewerberaum_vorhanden = True Then
                        ' These lines add to whatever the server-room block put in Q_c_p_Normal,
                        ' so with both rooms present the months hold the sum. Example: a 100 m²
                        ' server room and a 200 m² commercial area, 30 days and share 1 give 650 ×
                        ' 100 / 365 × 30 ≈ 5342.5 plus 821.9, about 6164.4.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.April += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.August += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.September += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.November += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_Normal
                        ' Jahr is summed again after the second round of additions, so it matches
                        ' the combined months.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_Normal)

                        ' This is row 10 again, so whenever both rooms exist these factors equal
                        ' the server-room pair.
                        fHS_HI_Gewerberaum = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        PE_Faktor_Erneuerbarer_Anteil_Gewerberaum = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' This is a plain assignment, not +=, and it reads the combined
                        ' Q_c_p_Normal. Both rooms share one factor pair, so dividing the sum
                        ' gives the same months as converting each room alone and adding them.
                        ' Example: 6164.4 with fHS_HI 1.1 and PE 2 gives 6164.4 × 1.1 / 2 ≈
                        ' 3390.4. With no server room, the result covers the commercial area
                        ' alone.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar = (DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar = (DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz = (DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April = (DLL_Zone_Ergebnisse.Q_c_p_Normal.April) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai = (DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni = (DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli = (DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August = (DLL_Zone_Ergebnisse.Q_c_p_Normal.August) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September = (DLL_Zone_Ergebnisse.Q_c_p_Normal.September) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober = (DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November = (DLL_Zone_Ergebnisse.Q_c_p_Normal.November) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember = (DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum / fHS_HI_Gewerberaum)
                        ' Jahr is rebuilt from the newly assigned months, which replaces the
                        ' server-room-only total set earlier.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal)

                        ' This replaces the server-room net result rather than adding to it, and
                        ' it is derived from the whole gross total. Both blocks read row 10, so
                        ' the factor is the same in either case.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, fHS_HI_Gewerberaum)
                    End If

                ' VarNutzung.Wohneinheit also reaches this branch. Its steps mirror the Nutz
                ' branch but use Bilanzanteil_WE and the _WE result fields throughout.
                Case VarNutzung.WE
                    ' Only the weekend results are reset here. The _Normal results from an earlier
                    ' Nutz call stay as they are.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_p_WE = Nullnummer(0)


                    '##### Serverraum #####
                    Dim fHS_HI_Serverraum_WE As Single
                    Dim PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE As Single

                    Dim fHS_HI_Gewerberaum_WE As Single
                    Dim PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE As Single

                    ' The server room counts at weekends whatever
                    ' Luftaufbereitung_WE_eingeschaltet says, using Bilanzanteil_WE in place of
                    ' the normal share. Only the commercial area depends on that switch.
                    If .Serverraum_vorhanden = True Then
                        ' The daily rate matches the normal case, scaled by Bilanzanteil_WE
                        ' instead. Example: 100 m², 31 days and a share of 0.3 give 5520.5 × 0.3 ≈
                        ' 1656.2. The reset above left these months at zero, so after this block
                        ' they hold the server room alone.
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Januar += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Februar += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.April += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Mai += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Juni += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Juli += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.August += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.September += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.November += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember += (650 * .Serverraum_Flaeche / 365) * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_WE
                        ' Jahr is summed from the months only, as in the normal case, so a Jahr
                        ' left over from a previous call does not carry in.
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_WE)

                        ' Both factors are read only when a server room exists. They come from the
                        ' same row 10 as every other block, so the weekend factors equal the
                        ' normal ones.
                        fHS_HI_Serverraum_WE = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' Q_c_f_BW_WE is zero from the reset, so += acts as an assignment here.
                        ' Example: 1656.2 with fHS_HI 1.1 and PE 2 gives 1656.2 × 1.1 / 2 ≈ 910.9.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar += (DLL_Zone_Ergebnisse.Q_c_p_WE.Januar) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar += (DLL_Zone_Ergebnisse.Q_c_p_WE.Februar) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz += (DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April += (DLL_Zone_Ergebnisse.Q_c_p_WE.April) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai += (DLL_Zone_Ergebnisse.Q_c_p_WE.Mai) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni += (DLL_Zone_Ergebnisse.Q_c_p_WE.Juni) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli += (DLL_Zone_Ergebnisse.Q_c_p_WE.Juli) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August += (DLL_Zone_Ergebnisse.Q_c_p_WE.August) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September += (DLL_Zone_Ergebnisse.Q_c_p_WE.September) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober += (DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November += (DLL_Zone_Ergebnisse.Q_c_p_WE.November) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember += (DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember) / (PE_Faktor_Erneuerbarer_Anteil_Serverraum_WE / fHS_HI_Serverraum_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_WE)

                        ' If the commercial block below does not run, this stays the final weekend
                        ' net value for the call.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, fHS_HI_Serverraum_WE)
                    End If

                    ' With weekend air treatment off, commercial areas add nothing to the weekend
                    ' results, even when they are present.
                    If .Luftaufbereitung_WE_eingeschaltet = True Then
                        ' Both this flag and the air-treatment switch must be True. If either is
                        ' False, the weekend results stay as the server-room block left them, or
                        ' at zero when there is no server room.
                        If .Gewerberaum_vorhanden = True Then
                            ' These lines add to the server-room weekend values, so with both
                            ' rooms present the months then hold both together. Example: 200 m²,
                            ' 30 days and a share of 0.3 give 821.9 × 0.3 ≈ 246.6 on top of any
                            ' server-room amount.
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Januar += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Februar += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.April += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Mai += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juni += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juli += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.August += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.September += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.November += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember += (50 * .Gewerberaum_Flaeche / 365) * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_WE
                            ' Jahr is rebuilt so that it includes the commercial share added just
                            ' above.
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_WE)

                            ' This is row 10 as well, so these factors are identical to the
                            ' server-room weekend factors.
                            fHS_HI_Gewerberaum_WE = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                            PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                            ' These months are assigned from the combined weekend Q_c_p, replacing
                            ' the server-room-only gross values. With one shared factor pair, each
                            ' month equals the sum of both rooms converted separately.
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar = (DLL_Zone_Ergebnisse.Q_c_p_WE.Januar) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar = (DLL_Zone_Ergebnisse.Q_c_p_WE.Februar) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz = (DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April = (DLL_Zone_Ergebnisse.Q_c_p_WE.April) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai = (DLL_Zone_Ergebnisse.Q_c_p_WE.Mai) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni = (DLL_Zone_Ergebnisse.Q_c_p_WE.Juni) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli = (DLL_Zone_Ergebnisse.Q_c_p_WE.Juli) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August = (DLL_Zone_Ergebnisse.Q_c_p_WE.August) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September = (DLL_Zone_Ergebnisse.Q_c_p_WE.September) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober = (DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November = (DLL_Zone_Ergebnisse.Q_c_p_WE.November) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember = (DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember) / (PE_Faktor_Erneuerbarer_Anteil_Gewerberaum_WE / fHS_HI_Gewerberaum_WE)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_WE)

                            ' This replaces the server-room weekend net result, as in the
                            ' normal-use case.
                            DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, fHS_HI_Gewerberaum_WE)
                        End If
                    End If
            End Select

        End With

        ' This call runs after the Select for every Nutzung, including values that matched no
        ' Case. It receives the same Nutzung, so it sees the results this call has just written.
        Berechnung_EE_Klassen(Nutzung)

    End Sub

    Public Sub Berechnung_EE_Klassen(Nutzung As VarNutzung)

    End Sub

    '### Allgemeine Berechnungsteile ###
    Function Nullnummer(Wert As Single) As Class_Structure.VarErgebnisse
        ' Builds a new result with every month and Jahr set to Wert. It is used with 0 to reset a
        ' result before accumulating.
        Dim Erg As New Class_Structure.VarErgebnisse

        ' All thirteen fields receive the same value, so no field keeps a default from the New
        ' above.
        Erg.Januar = Wert
        Erg.Februar = Wert
        Erg.Maerz = Wert
        Erg.April = Wert
        Erg.Mai = Wert
        Erg.Juni = Wert
        Erg.Juli = Wert
        Erg.August = Wert
        Erg.September = Wert
        Erg.Oktober = Wert
        Erg.November = Wert
        Erg.Dezember = Wert
        ' Jahr is set to Wert too rather than summed, so Nullnummer(5) would give twelve months of
        ' 5 and a Jahr of 5, not 60. With 0, the only value passed in this class, the two agree.
        Erg.Jahr = Wert

        ' Each call creates a new result, so every reset field receives its own new instance.
        Nullnummer = Erg
    End Function

    ''' <summary>
    ''' Converts gross to net value by dividing each month by Faktor. Example: 110 with Faktor 1.1
    ''' gives 100. A Faktor of 0 yields Infinity or NaN, not an exception. Jahr is summed from the
    ''' converted months rather than divided, so it may differ from gross Jahr / Faktor by Single
    ''' rounding.
    ''' </summary>
    Function Berechnung_Heizwert(Wert As Class_Structure.VarErgebnisse, Faktor As Single) As Class_Structure.VarErgebnisse
        ' Wert is only read, so the gross result passed in keeps its values, and the net result is
        ' a separate new instance.
        Dim Erg As New Class_Structure.VarErgebnisse

        ' Each month is divided on its own, and the Jahr of Wert is never read.
        Erg.Januar = Wert.Januar / Faktor
        Erg.Februar = Wert.Februar / Faktor
        Erg.Maerz = Wert.Maerz / Faktor
        Erg.April = Wert.April / Faktor
        Erg.Mai = Wert.Mai / Faktor
        Erg.Juni = Wert.Juni / Faktor
        Erg.Juli = Wert.Juli / Faktor
        Erg.August = Wert.August / Faktor
        Erg.September = Wert.September / Faktor
        Erg.Oktober = Wert.Oktober / Faktor
        Erg.November = Wert.November / Faktor
        Erg.Dezember = Wert.Dezember / Faktor
        Erg.Jahr = Jahressumme(Erg)

        Berechnung_Heizwert = Erg
    End Function

    ''' <summary>
    ''' Berechnung calls this after each set of month updates, and Berechnung_Heizwert calls it for
    ''' its converted result, so Jahr stays consistent with the months. Example: twelve months of
    ''' 100 give 1200 whatever Jahr held before. The sum runs in Single, so large totals keep only
    ''' about seven significant digits.
    ''' </summary>
    Function Jahressumme(Wert As Class_Structure.VarErgebnisse) As Single
        Dim Summe As Single

        ' This is the sum of the twelve months only. Jahr itself is left out, so a stale Jahr does
        ' not enter the total.
        Summe = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember

        Jahressumme = Summe
    End Function

End Class
