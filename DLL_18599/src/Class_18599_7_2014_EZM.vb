' Computes monthly and annual results for one zone from the floor areas of server rooms and
' commercial rooms, for either the Nutz or the WE balance. Berechnung reads room flags, areas and
' balance shares from DLL_Zone, and day counts and entry 10 of Primaerenergiefaktor from
' Konstante, then writes into DLL_Zone_Ergebnisse, so all three public fields must be set before
' it is called. Each room area first adds to a Q_c_p series, which is divided into a Q_c_f_BW
' series and then, through Berechnung_Heizwert, into a Q_c_f_HW series. Nullnummer, Jahressumme
' and Berechnung_Heizwert are helpers on the twelve-month-plus-Jahr result structure, and along
' the calculation path Jahr is recomputed with Jahressumme once the months are filled.
Imports DLL_Structure
Public Class Class_18599_7_2014_EZM
    ''' <summary>
    ''' Supplies Anzahl_Tage per month and the Primaerenergiefaktor table; Berechnung reads both but
    ''' never writes them.
    ''' </summary>
    Public Konstante As Class_Structure.VarKonstante
    ''' <summary>
    ''' Zone input; inside Berechnung the leading-dot members such as .Serverraum_Flaeche resolve to
    ''' this field through the With block.
    ''' </summary>
    Public DLL_Zone As Class_Structure.VarZonen
    ''' <summary>
    ''' Output record; a Nutz run writes only the _Normal series and a WE run only the _WE series,
    ''' so the series of the other use keep whatever they held before, while both Q_c_b series are
    ''' overwritten on every run.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As Class_Structure.VarKlimaErgebnisse

    Public DLL_Referenzgebaeude As Boolean = False

    ''' <summary>
    ''' Chooses which result series Berechnung fills; any other value passed in makes the Select
    ''' Case match nothing, so only the two Q_c_b copies take place.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        WE = 2
    End Enum
    Public Sub Clear()
    End Sub
    ''' <summary>
    ''' Builds the chosen use's series in a fixed order: reset to zero, add the server share, then
    ''' add the commercial share, and after each addition recompute Jahr, BW and HW from the running
    ''' Q_c_p total.
    ''' </summary>
    Public Sub Berechnung(Nutzung As VarNutzung)
        With DLL_Zone
            ' Both Q_c_b series are copied unchanged from the zone on every call, whichever use is
            ' chosen.
            DLL_Zone_Ergebnisse.Q_c_b_Normal = DLL_Zone.Q_c_b_Normal
            DLL_Zone_Ergebnisse.Q_c_b_WE = DLL_Zone.Q_c_b_WE

            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' The three Normal series are zeroed first so that the += additions below
                    ' start from zero; without this reset a second call would add onto the results
                    ' of the first.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Nullnummer(0)

                    DLL_Zone_Ergebnisse.Q_c_p_Normal = Nullnummer(0)

                    If .Serverraum_vorhanden Then
                        ' Spreads an annual amount of 650 per unit of server area over the year by
                        ' days and scales it by the balance share, e.g. area 20, 31 days, share
                        ' 1.0 gives 650 * 20 / 365 * 31 = about 1104.1 for January; with zero area
                        ' or share the month stays 0.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.April += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.August += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.September += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.November += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_Normal

                        ' Jahr is summed from the twelve months after all of them are set, rather
                        ' than accumulated with +=, so it always matches the months.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_Normal)

                        ' Both factors are taken from entry 10 of the factor table; every one of
                        ' the four conversion blocks in this method reads that same entry.
                        Dim Faktor_fHS_HI As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim PE_Faktor_Erneuerbarer_Anteil As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' Divides by the ratio PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI,
                        ' which equals multiplying by Faktor_fHS_HI /
                        ' PE_Faktor_Erneuerbarer_Anteil, e.g. 1104.1 with factors 1.2 and 1.1
                        ' gives 1104.1 / 1.0909 = about 1012.1. Since BW was just zeroed, += here
                        ' gives the same as plain assignment; Single division by a zero PE factor
                        ' yields Infinity rather than an exception.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar += DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar += DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz += DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April += DLL_Zone_Ergebnisse.Q_c_p_Normal.April / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai += DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni += DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli += DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August += DLL_Zone_Ergebnisse.Q_c_p_Normal.August / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September += DLL_Zone_Ergebnisse.Q_c_p_Normal.September / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober += DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November += DLL_Zone_Ergebnisse.Q_c_p_Normal.November / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember += DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)

                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal)

                        ' Divides the BW series by Faktor_fHS_HI again, so HW equals Q_c_p /
                        ' PE_Faktor_Erneuerbarer_Anteil; in the example 1012.1 / 1.1 = about
                        ' 920.1, which matches 1104.1 / 1.2.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, Faktor_fHS_HI)
                    End If
                    ' Checked independently of the server flag, so a zone with both rooms gets
                    ' both shares added to the same Q_c_p series.
                    If .Gewerberaum_vorhanden Then
                        ' Same day-weighted spreading with an annual amount of 50 per unit area,
                        ' e.g. area 100, 30 days, share 0.5 gives 50 * 100 / 365 * 30 * 0.5 =
                        ' about 205.5.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.April += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.August += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.September += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.November += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_Normal

                        ' Recomputed because the months now also hold the commercial share on top
                        ' of any server share.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_Normal)

                        ' Reads the same entry 10 again into separately named locals; the values
                        ' equal those of the server block.
                        Dim Faktor_fHS_HI_Gex As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim PE_Faktor_Erneuerbarer_Anteil_Gex As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' Assigns instead of adding: Q_c_p already holds the server share from the
                        ' block above, so converting the whole total gives BW for both rooms
                        ' together. This relies on the server block running first; if it ran
                        ' afterwards, its += would add its BW onto a BW that already covers the
                        ' commercial share.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Januar = DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Februar = DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Maerz = DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.April = DLL_Zone_Ergebnisse.Q_c_p_Normal.April / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Mai = DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juni = DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Juli = DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.August = DLL_Zone_Ergebnisse.Q_c_p_Normal.August / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.September = DLL_Zone_Ergebnisse.Q_c_p_Normal.September / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Oktober = DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.November = DLL_Zone_Ergebnisse.Q_c_p_Normal.November / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Dezember = DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember / (PE_Faktor_Erneuerbarer_Anteil_Gex / Faktor_fHS_HI_Gex)

                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal)

                        ' Replaces any HW set by the server block with HW derived from the
                        ' combined BW series.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, Faktor_fHS_HI_Gex)
                    End If

                ' WE branch mirrors the Nutz branch but writes the _WE series and scales by
                ' Bilanzanteil_WE.
                Case VarNutzung.WE
                    ' Resetting only the WE series here leaves the Normal series from a previous
                    ' Nutz call untouched.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Nullnummer(0)
                    DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Nullnummer(0)

                    DLL_Zone_Ergebnisse.Q_c_p_WE = Nullnummer(0)

                    If .Serverraum_vorhanden Then
                        ' Same server formula as in the Nutz branch, but weighted with
                        ' Bilanzanteil_WE, e.g. share 0.25 gives a quarter of the Nutz-style
                        ' amount.
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Januar += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Februar += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.April += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Mai += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Juni += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Juli += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.August += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.September += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.November += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember += 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_WE

                        ' Jahr for the WE primary series, summed after all twelve months are
                        ' added.
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_WE)

                        Dim Faktor_fHS_HI As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim PE_Faktor_Erneuerbarer_Anteil As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        ' BW_WE was zeroed at the top of this branch, so this += acts as an
                        ' assignment of Q_c_p_WE times Faktor_fHS_HI /
                        ' PE_Faktor_Erneuerbarer_Anteil.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar += DLL_Zone_Ergebnisse.Q_c_p_WE.Januar / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar += DLL_Zone_Ergebnisse.Q_c_p_WE.Februar / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz += DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April += DLL_Zone_Ergebnisse.Q_c_p_WE.April / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai += DLL_Zone_Ergebnisse.Q_c_p_WE.Mai / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni += DLL_Zone_Ergebnisse.Q_c_p_WE.Juni / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli += DLL_Zone_Ergebnisse.Q_c_p_WE.Juli / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August += DLL_Zone_Ergebnisse.Q_c_p_WE.August / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September += DLL_Zone_Ergebnisse.Q_c_p_WE.September / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober += DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November += DLL_Zone_Ergebnisse.Q_c_p_WE.November / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember += DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)

                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_WE)

                        ' HW_WE equals Q_c_p_WE / PE_Faktor_Erneuerbarer_Anteil at this point,
                        ' holding only the server share.
                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, Faktor_fHS_HI)

                    End If
                    ' In the WE balance the commercial share is added only while
                    ' Luftaufbereitung_WE_eingeschaltet is set; the Nutz branch adds it whenever a
                    ' commercial room exists.
                    If .Luftaufbereitung_WE_eingeschaltet Then
                        If .Gewerberaum_vorhanden Then

                            ' Adds onto Q_c_p_WE, so if the server block ran the month now holds
                            ' both shares.
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Januar += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Februar += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.April += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Mai += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juni += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juli += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.August += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.September += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.November += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember += 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_WE

                            ' Jahr is summed again so it includes the commercial share just added.
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_WE)

                            ' These locals are declared inside this nested If, so they do not
                            ' clash with the identically named ones of the server block.
                            Dim Faktor_fHS_HI As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                            Dim PE_Faktor_Erneuerbarer_Anteil As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                            ' Assigns from the combined Q_c_p_WE total, so BW_WE covers server and
                            ' commercial shares together, as in the Nutz branch.
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Januar = DLL_Zone_Ergebnisse.Q_c_p_WE.Januar / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Februar = DLL_Zone_Ergebnisse.Q_c_p_WE.Februar / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Maerz = DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.April = DLL_Zone_Ergebnisse.Q_c_p_WE.April / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Mai = DLL_Zone_Ergebnisse.Q_c_p_WE.Mai / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juni = DLL_Zone_Ergebnisse.Q_c_p_WE.Juni / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Juli = DLL_Zone_Ergebnisse.Q_c_p_WE.Juli / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.August = DLL_Zone_Ergebnisse.Q_c_p_WE.August / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.September = DLL_Zone_Ergebnisse.Q_c_p_WE.September / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Oktober = DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.November = DLL_Zone_Ergebnisse.Q_c_p_WE.November / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Dezember = DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember / (PE_Faktor_Erneuerbarer_Anteil / Faktor_fHS_HI)

                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_WE)

                            ' Overwrites HW_WE from the combined BW_WE; if the air flag or the
                            ' commercial room is off, the server-only HW_WE from above stays.
                            DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, Faktor_fHS_HI)

                        End If
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Fills the implicit return value with Wert in every month and also in Jahr; Jahr is not
    ''' twelve times Wert, so it matches the month sum only for zero, the only value passed in here.
    ''' </summary>
    Public Function Nullnummer(Wert As Single) As Class_Structure.VarErgebnisse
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
    ''' <summary>
    ''' Adds the twelve months only; the Jahr field of Wert is ignored, so a stale Jahr cannot leak
    ''' into the result.
    ''' </summary>
    Public Function Jahressumme(Wert As Class_Structure.VarErgebnisse) As Single
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember

    End Function
    ''' <summary>
    ''' Divides each month by Faktor and returns a new series; with Faktor 0 the months become
    ''' Infinity, or NaN where the month is also 0, since Single division does not throw.
    ''' </summary>
    Public Function Berechnung_Heizwert(Wert As Class_Structure.VarErgebnisse, Faktor As Single) As Class_Structure.VarErgebnisse
        With Berechnung_Heizwert
            .Januar = Wert.Januar / Faktor
            .Februar = Wert.Februar / Faktor
            .Maerz = Wert.Maerz / Faktor
            .April = Wert.April / Faktor
            .Mai = Wert.Mai / Faktor
            .Juni = Wert.Juni / Faktor
            .Juli = Wert.Juli / Faktor
            .August = Wert.August / Faktor
            .September = Wert.September / Faktor
            .Oktober = Wert.Oktober / Faktor
            .November = Wert.November / Faktor
            .Dezember = Wert.Dezember / Faktor

            ' Jahr is summed from the divided months instead of dividing Wert.Jahr, so it stays
            ' consistent with the months even when Wert.Jahr was stale.
            .Jahr = Jahressumme(Berechnung_Heizwert)

        End With
    End Function
End Class
