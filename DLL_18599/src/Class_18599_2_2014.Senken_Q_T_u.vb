' Computes transmission sink terms for walls and windows whose Zone_Bauteillage equals 3,
' returning records with one field per month. All three functions follow the same pattern. Each
' starts from Nullnummer(0), walks the shared DLL_Bauteil and DLL_Bauteil_Fenster arrays, and uses
' the _Referenz coefficients when DLL_Referenzgebaeude is True and the regular ones otherwise. A
' month gains a contribution only when the supplied temperature is strictly above the temperature
' it is compared with. The two limit functions fill only January, or only July and September.
' Berechnung_Sink_Q_T_u fills all twelve months and the Jahr total.
Option Strict Off
Option Explicit On
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_2_2014

    ''' <summary>
    ''' For January only, adds up each zone-3 element's FXUA_UWB (or FXUA_UWB_Referenz) times how
    ''' far v_i_h_min.Januar lies above Konstante.Strahlungsintensitaet.Temperatur.Januar. Example:
    ''' FXUA_UWB 20, v_i_h_min.Januar 20 and a comparison temperature of 5 add 20 × 15 = 300 for
    ''' that element. With v_i_h_min.Januar at 4, nothing is added.
    ''' </summary>
    Public Function Berechnung_Sink_Heiz_Q_T_u(ByVal Nutzung As VarNutzung, ByVal v_i_h_min As VarErgebnisse) As VarErgebnisse

        ' Every field starts from what Nullnummer(0) returns. The loops below only add to Januar,
        ' so every other field, Jahr included, passes through unchanged.
        Berechnung_Sink_Heiz_Q_T_u = Nullnummer(0)

        ' With Option Strict Off, this Single counter is converted implicitly wherever it indexes
        ' an array. Whole numbers below 2^24 are held exactly in a Single.
        Dim i As Single
        i = 0
        ' The upper bound is inclusive: indexes 0 through Anzahl_Bauteil are visited, so the array
        ' must have an element at index Anzahl_Bauteil.
        For i = 0 To Anzahl_Bauteil
            ' Only elements with Zone_Bauteillage equal to 3 contribute; every other value is
            ' skipped, here and in both functions below.
            If DLL_Bauteil(i).Zone_Bauteillage = 3 Then

                ' The flag only chooses which coefficient multiplies the difference. Both branches
                ' use the same temperature test.
                Select Case DLL_Referenzgebaeude
                    Case True
                        ' The strict comparison means an equal or lower v_i_h_min.Januar adds
                        ' nothing, so a negative difference never lowers the total.
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then Berechnung_Sink_Heiz_Q_T_u.Januar += DLL_Bauteil(i).FXUA_UWB_Referenz * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    Case False
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then Berechnung_Sink_Heiz_Q_T_u.Januar += DLL_Bauteil(i).FXUA_UWB * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                End Select
            End If
        Next i

        ' Windows get the same test and formula and add into the same Januar field, so the result
        ' holds walls and windows together.
        For i = 0 To Anzahl_Bauteil_Fenster
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then

                Select Case DLL_Referenzgebaeude
                    Case True
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then Berechnung_Sink_Heiz_Q_T_u.Januar += DLL_Bauteil_Fenster(i).FXUA_UWB_Referenz * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                    Case False
                        If v_i_h_min.Januar > Konstante.Strahlungsintensitaet.Temperatur.Januar Then Berechnung_Sink_Heiz_Q_T_u.Januar += DLL_Bauteil_Fenster(i).FXUA_UWB * (v_i_h_min.Januar - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                End Select
            End If
        Next i
    End Function
    ''' <summary>
    ''' Follows the heating variant, but for July and September, using v_e_max and the plain UA_UWB
    ''' coefficient instead of the FX-weighted one. Example: UA_UWB 10, v_e_max.Juli 30 and a
    ''' comparison value of 22 add 80 to Juli. If September's v_e_max is 20 against 21, September
    ''' gets nothing from that element. All other months and Jahr keep what Nullnummer(0) gave them.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_T_u(ByVal Nutzung As VarNutzung, ByVal v_e_max As VarErgebnisse) As VarErgebnisse
        Berechnung_Sink_Klima_Q_T_u = Nullnummer(0)

        Dim i As Single
        For i = 0 To Anzahl_Bauteil
            If DLL_Bauteil(i).Zone_Bauteillage = 3 Then

                Select Case DLL_Referenzgebaeude
                    Case True
                        ' Juli and September are tested separately, so one month can gain a term
                        ' while the other does not.
                        If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then Berechnung_Sink_Klima_Q_T_u.Juli += DLL_Bauteil(i).UA_UWB_Referenz * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
                        If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then Berechnung_Sink_Klima_Q_T_u.September += DLL_Bauteil(i).UA_UWB_Referenz * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)

                    Case False
                        If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then Berechnung_Sink_Klima_Q_T_u.Juli += DLL_Bauteil(i).UA_UWB * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
                        If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then Berechnung_Sink_Klima_Q_T_u.September += DLL_Bauteil(i).UA_UWB * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)


                End Select
            End If
        Next i

        ' The window loop adds into the same Juli and September fields as the wall loop above.
        For i = 0 To Anzahl_Bauteil_Fenster
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then

                Select Case DLL_Referenzgebaeude
                    Case True
                        If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then Berechnung_Sink_Klima_Q_T_u.Juli += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
                        If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then Berechnung_Sink_Klima_Q_T_u.September += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)

                    Case False
                        If v_e_max.Juli > Konstante.Strahlungsintensitaet.Temperatur.Juli Then Berechnung_Sink_Klima_Q_T_u.Juli += DLL_Bauteil_Fenster(i).UA_UWB * (v_e_max.Juli - Konstante.Strahlungsintensitaet.Temperatur.Juli)
                        If v_e_max.September > Konstante.Strahlungsintensitaet.Temperatur.September Then Berechnung_Sink_Klima_Q_T_u.September += DLL_Bauteil_Fenster(i).UA_UWB * (v_e_max.September - Konstante.Strahlungsintensitaet.Temperatur.September)


                End Select
            End If
        Next i

    End Function

    ''' <summary>
    ''' Computes the transmission sink for all twelve months. For each zone-3 element it derives a
    ''' temperature v_e from v_i_h, the climate-zone outdoor temperature and the element's FX. It
    ''' then adds UA × (v_i_h − v_e) × 0.024 × days × Bilanzanteil to each month. Bilanzanteil
    ''' scales every term linearly: 0 leaves the months at their start values, and 0.5 halves each
    ''' added term. Unlike the two functions above, this one also fills Jahr.
    ''' </summary>
    Public Function Berechnung_Sink_Q_T_u(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
        ' The monthly fields accumulate on top of this start value. Jahr is overwritten at the end
        ' rather than added to.
        Berechnung_Sink_Q_T_u = Nullnummer(0)
        Dim i As Single
        For i = 0 To Anzahl_Bauteil
            If DLL_Bauteil(i).Zone_Bauteillage = 3 Then
                ' A local declared inside a loop keeps its storage across iterations in VB. All
                ' twelve fields are assigned below before any is read, though, so no value carries
                ' over from the previous element.
                Dim v_e As VarErgebnisse

                ' v_e moves from v_i_h toward the outdoor temperature by the fraction FX: FX 0
                ' gives v_e = v_i_h, and FX 1 gives the outdoor value. Example: v_i_h.Januar 20,
                ' outdoor 0 and FX 0.5 give v_e.Januar = 20 − 0.5 × 20 = 10. Hence v_i_h − v_e
                ' always equals FX × (v_i_h − outdoor).
                v_e.Januar = v_i_h.Januar - DLL_Bauteil(i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                v_e.Februar = v_i_h.Februar - DLL_Bauteil(i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                v_e.Maerz = v_i_h.Maerz - DLL_Bauteil(i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                v_e.April = v_i_h.April - DLL_Bauteil(i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                v_e.Mai = v_i_h.Mai - DLL_Bauteil(i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                v_e.Juni = v_i_h.Juni - DLL_Bauteil(i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                v_e.Juli = v_i_h.Juli - DLL_Bauteil(i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                v_e.August = v_i_h.August - DLL_Bauteil(i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                v_e.September = v_i_h.September - DLL_Bauteil(i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                v_e.Oktober = v_i_h.Oktober - DLL_Bauteil(i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                v_e.November = v_i_h.November - DLL_Bauteil(i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                v_e.Dezember = v_i_h.Dezember - DLL_Bauteil(i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)


                ' The coefficient is chosen once per element. The twelve monthly formulas are
                ' otherwise identical in both branches, so a change to one branch must be mirrored
                ' in the other.
                Select Case DLL_Referenzgebaeude
                    Case True
                        ' 0.024 equals 24/1000, so a rate in watts times 0.024 times a number of
                        ' days gives kilowatt-hours. Anzahl_Tage supplies the days in the month.
                        ' Worked example: coefficient 50, difference 10, 31 days and Bilanzanteil
                        ' 1 give 50 × 10 × 0.024 × 31 = 372. The guard skips months where v_i_h is
                        ' not above v_e, for instance when the outdoor value is warmer and FX is
                        ' positive.
                        If v_i_h.Januar > v_e.Januar Then Berechnung_Sink_Q_T_u.Januar += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Januar - v_e.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > v_e.Februar Then Berechnung_Sink_Q_T_u.Februar += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Februar - v_e.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > v_e.Maerz Then Berechnung_Sink_Q_T_u.Maerz += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Maerz - v_e.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > v_e.April Then Berechnung_Sink_Q_T_u.April += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.April - v_e.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > v_e.Mai Then Berechnung_Sink_Q_T_u.Mai += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Mai - v_e.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > v_e.Juni Then Berechnung_Sink_Q_T_u.Juni += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Juni - v_e.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > v_e.Juli Then Berechnung_Sink_Q_T_u.Juli += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Juli - v_e.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > v_e.August Then Berechnung_Sink_Q_T_u.August += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.August - v_e.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > v_e.September Then Berechnung_Sink_Q_T_u.September += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.September - v_e.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > v_e.Oktober Then Berechnung_Sink_Q_T_u.Oktober += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Oktober - v_e.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > v_e.November Then Berechnung_Sink_Q_T_u.November += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.November - v_e.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > v_e.Dezember Then Berechnung_Sink_Q_T_u.Dezember += DLL_Bauteil(i).UA_UWB_Referenz * (v_i_h.Dezember - v_e.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                    Case False
                        ' These are the same twelve formulas using the building's own UA_UWB
                        ' instead of the reference value.
                        If v_i_h.Januar > v_e.Januar Then Berechnung_Sink_Q_T_u.Januar += DLL_Bauteil(i).UA_UWB * (v_i_h.Januar - v_e.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > v_e.Februar Then Berechnung_Sink_Q_T_u.Februar += DLL_Bauteil(i).UA_UWB * (v_i_h.Februar - v_e.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > v_e.Maerz Then Berechnung_Sink_Q_T_u.Maerz += DLL_Bauteil(i).UA_UWB * (v_i_h.Maerz - v_e.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > v_e.April Then Berechnung_Sink_Q_T_u.April += DLL_Bauteil(i).UA_UWB * (v_i_h.April - v_e.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > v_e.Mai Then Berechnung_Sink_Q_T_u.Mai += DLL_Bauteil(i).UA_UWB * (v_i_h.Mai - v_e.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > v_e.Juni Then Berechnung_Sink_Q_T_u.Juni += DLL_Bauteil(i).UA_UWB * (v_i_h.Juni - v_e.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > v_e.Juli Then Berechnung_Sink_Q_T_u.Juli += DLL_Bauteil(i).UA_UWB * (v_i_h.Juli - v_e.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > v_e.August Then Berechnung_Sink_Q_T_u.August += DLL_Bauteil(i).UA_UWB * (v_i_h.August - v_e.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > v_e.September Then Berechnung_Sink_Q_T_u.September += DLL_Bauteil(i).UA_UWB * (v_i_h.September - v_e.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > v_e.Oktober Then Berechnung_Sink_Q_T_u.Oktober += DLL_Bauteil(i).UA_UWB * (v_i_h.Oktober - v_e.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > v_e.November Then Berechnung_Sink_Q_T_u.November += DLL_Bauteil(i).UA_UWB * (v_i_h.November - v_e.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > v_e.Dezember Then Berechnung_Sink_Q_T_u.Dezember += DLL_Bauteil(i).UA_UWB * (v_i_h.Dezember - v_e.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                End Select


            End If
        Next i

        ' Windows use the same derivation with their own FX and coefficients and add into the same
        ' monthly totals, so each month holds walls and windows together.
        For i = 0 To Anzahl_Bauteil_Fenster
            If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 3 Then

                ' This separate v_e belongs to the window If block. Like the wall version, all its
                ' fields are reassigned for each window before they are read.
                Dim v_e As VarErgebnisse

                v_e.Januar = v_i_h.Januar - DLL_Bauteil_Fenster(i).FX * (v_i_h.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                v_e.Februar = v_i_h.Februar - DLL_Bauteil_Fenster(i).FX * (v_i_h.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                v_e.Maerz = v_i_h.Maerz - DLL_Bauteil_Fenster(i).FX * (v_i_h.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                v_e.April = v_i_h.April - DLL_Bauteil_Fenster(i).FX * (v_i_h.April - Konstante.Klimazone.Aussentemperatur.April)
                v_e.Mai = v_i_h.Mai - DLL_Bauteil_Fenster(i).FX * (v_i_h.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                v_e.Juni = v_i_h.Juni - DLL_Bauteil_Fenster(i).FX * (v_i_h.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                v_e.Juli = v_i_h.Juli - DLL_Bauteil_Fenster(i).FX * (v_i_h.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                v_e.August = v_i_h.August - DLL_Bauteil_Fenster(i).FX * (v_i_h.August - Konstante.Klimazone.Aussentemperatur.August)
                v_e.September = v_i_h.September - DLL_Bauteil_Fenster(i).FX * (v_i_h.September - Konstante.Klimazone.Aussentemperatur.September)
                v_e.Oktober = v_i_h.Oktober - DLL_Bauteil_Fenster(i).FX * (v_i_h.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                v_e.November = v_i_h.November - DLL_Bauteil_Fenster(i).FX * (v_i_h.November - Konstante.Klimazone.Aussentemperatur.November)
                v_e.Dezember = v_i_h.Dezember - DLL_Bauteil_Fenster(i).FX * (v_i_h.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)

                ' The coefficient choice works the same way as for walls: _Referenz values when
                ' DLL_Referenzgebaeude is True.
                Select Case DLL_Referenzgebaeude
                    Case True
                        If v_i_h.Januar > v_e.Januar Then Berechnung_Sink_Q_T_u.Januar += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Januar - v_e.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > v_e.Februar Then Berechnung_Sink_Q_T_u.Februar += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Februar - v_e.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > v_e.Maerz Then Berechnung_Sink_Q_T_u.Maerz += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Maerz - v_e.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > v_e.April Then Berechnung_Sink_Q_T_u.April += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.April - v_e.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > v_e.Mai Then Berechnung_Sink_Q_T_u.Mai += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Mai - v_e.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > v_e.Juni Then Berechnung_Sink_Q_T_u.Juni += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Juni - v_e.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > v_e.Juli Then Berechnung_Sink_Q_T_u.Juli += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Juli - v_e.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > v_e.August Then Berechnung_Sink_Q_T_u.August += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.August - v_e.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > v_e.September Then Berechnung_Sink_Q_T_u.September += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.September - v_e.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > v_e.Oktober Then Berechnung_Sink_Q_T_u.Oktober += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Oktober - v_e.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > v_e.November Then Berechnung_Sink_Q_T_u.November += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.November - v_e.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > v_e.Dezember Then Berechnung_Sink_Q_T_u.Dezember += DLL_Bauteil_Fenster(i).UA_UWB_Referenz * (v_i_h.Dezember - v_e.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil

                    ' This is the regular-coefficient branch for windows and mirrors the reference
                    ' branch month by month.
                    Case False
                        If v_i_h.Januar > v_e.Januar Then Berechnung_Sink_Q_T_u.Januar += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Januar - v_e.Januar) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        If v_i_h.Februar > v_e.Februar Then Berechnung_Sink_Q_T_u.Februar += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Februar - v_e.Februar) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        If v_i_h.Maerz > v_e.Maerz Then Berechnung_Sink_Q_T_u.Maerz += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Maerz - v_e.Maerz) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        If v_i_h.April > v_e.April Then Berechnung_Sink_Q_T_u.April += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.April - v_e.April) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        If v_i_h.Mai > v_e.Mai Then Berechnung_Sink_Q_T_u.Mai += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Mai - v_e.Mai) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        If v_i_h.Juni > v_e.Juni Then Berechnung_Sink_Q_T_u.Juni += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Juni - v_e.Juni) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        If v_i_h.Juli > v_e.Juli Then Berechnung_Sink_Q_T_u.Juli += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Juli - v_e.Juli) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        If v_i_h.August > v_e.August Then Berechnung_Sink_Q_T_u.August += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.August - v_e.August) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        If v_i_h.September > v_e.September Then Berechnung_Sink_Q_T_u.September += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.September - v_e.September) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        If v_i_h.Oktober > v_e.Oktober Then Berechnung_Sink_Q_T_u.Oktober += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Oktober - v_e.Oktober) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        If v_i_h.November > v_e.November Then Berechnung_Sink_Q_T_u.November += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.November - v_e.November) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        If v_i_h.Dezember > v_e.Dezember Then Berechnung_Sink_Q_T_u.Dezember += DLL_Bauteil_Fenster(i).UA_UWB * (v_i_h.Dezember - v_e.Dezember) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                End Select

            End If
        Next i

        ' Jahr is assigned after both loops, so it includes every wall and window term. Because it
        ' is assigned rather than added to, the Jahr value from Nullnummer(0) does not enter the
        ' sum. Example: twelve months of 100 each give Jahr = 1200.
        Berechnung_Sink_Q_T_u.Jahr = Berechnung_Sink_Q_T_u.Januar + Berechnung_Sink_Q_T_u.Februar + Berechnung_Sink_Q_T_u.Maerz + Berechnung_Sink_Q_T_u.April + Berechnung_Sink_Q_T_u.Mai + Berechnung_Sink_Q_T_u.Juni + Berechnung_Sink_Q_T_u.Juli + Berechnung_Sink_Q_T_u.August + Berechnung_Sink_Q_T_u.September + Berechnung_Sink_Q_T_u.Oktober + Berechnung_Sink_Q_T_u.November + Berechnung_Sink_Q_T_u.Dezember
    End Function

End Class
