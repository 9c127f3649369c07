Option Explicit On
Imports System.Drawing.Printing
Imports DLL_Structure
Imports Steuerelement_Formelberechnung
Imports Infragistics.Win
Imports System.Drawing
Imports C1.Win.C1FlexGrid

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form


#Region "All der Ergebnisse Reihenfolge Output-Bogen 18599 von DIBt"

    ''' <summary>
    ''' Rebuilds the result list for part 2 of the reference building in a fixed order:
    ''' </summary>
    Private Sub Liste_Teil2_Referenzgebaeude_anmelden()

        ' A single Try wraps every row, so one failing value stops all rows after it, not just
        ' those of its own group.
        Try

            ' This is the decimal count for the month cells of every row built after it is set.
            ' The year cells never use it; they pass a literal 0. It starts at 0 for the primary
            ' and final energy rows and is reassigned four times further down (1, 2, 1, 0). Moving
            ' a row across one of those assignments changes how many decimals its months show.
            Dim Nachkomma_sprache As Integer = 0

            ' The months of all twelve energy rows that follow are rounded to whole numbers with
            ' this 0. A January of 2345.6 kWh prints as "2.346" with German regional settings. The
            ' value stays 0 until the spacer row has been added. Only then does it switch to 1 for
            ' the Teil 2 block.
            Nachkomma_sprache = 0


            ' The list is emptied before any row is added, so calling the method again rebuilds
            ' the table rather than appending a second copy. Only element 0 of Druck_18599_WB is
            ' filled. Rows stay in the order they are added: each header row (second argument 0)
            ' comes first, followed by its total (1), the total's parts (3) and their parts (4).
            Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Clear()

            'Referenzgebaeude
            Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Primaerenergie),
                                                                                              0,
                                                                                              "",
                                                                                              "Jahr",
                                                                                              "Jan",
                                                                                              "Feb",
                                                                                              "Mrz",
                                                                                              "Apr",
                                                                                              "Mai",
                                                                                              "Jun",
                                                                                              "Jul",
                                                                                              "Aug",
                                                                                              "Sep",
                                                                                              "Okt",
                                                                                              "Nov",
                                                                                              "Dez"))

            'Primärenergie gesamt
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p
                ' In the energy tables the year cell is not read from a stored field. It comes
                ' from passing the whole monthly record to Jahressumme, always formatted with zero
                ' decimals. The months use Nachkomma_sprache, which is also 0 here, and each cell
                ' is rounded on its own. Twelve months of 10.4 kWh show "10" each, while a year of
                ' 124.8 shows "125", so the printed months need not add up to the printed year.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Gesamt),
                                                                                               1,
                                                                                               "kWh",
                                                                                               FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p), 0),
                                                                                               FormatNumber(.Januar, Nachkomma_sprache),
                                                                                               FormatNumber(.Februar, Nachkomma_sprache),
                                                                                               FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                               FormatNumber(.April, Nachkomma_sprache),
                                                                                               FormatNumber(.Mai, Nachkomma_sprache),
                                                                                               FormatNumber(.Juni, Nachkomma_sprache),
                                                                                               FormatNumber(.Juli, Nachkomma_sprache),
                                                                                               FormatNumber(.August, Nachkomma_sprache),
                                                                                               FormatNumber(.September, Nachkomma_sprache),
                                                                                               FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                               FormatNumber(.November, Nachkomma_sprache),
                                                                                               FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Warmwasser
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p
                ' Hot water share of primary energy; second argument 3 places it under the total
                ' above. The record passed to Jahressumme must be the same object named in the
                ' With. Otherwise the year cell and the month cells of this row would come from
                ' different services.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Warmwasser),
                                                                                               3,
                                                                                               "kWh",
                                                                                               FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p), 0),
                                                                                               FormatNumber(.Januar, Nachkomma_sprache),
                                                                                               FormatNumber(.Februar, Nachkomma_sprache),
                                                                                               FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                               FormatNumber(.April, Nachkomma_sprache),
                                                                                               FormatNumber(.Mai, Nachkomma_sprache),
                                                                                               FormatNumber(.Juni, Nachkomma_sprache),
                                                                                               FormatNumber(.Juli, Nachkomma_sprache),
                                                                                               FormatNumber(.August, Nachkomma_sprache),
                                                                                               FormatNumber(.September, Nachkomma_sprache),
                                                                                               FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                               FormatNumber(.November, Nachkomma_sprache),
                                                                                               FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Heizung
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p
                ' The heating row's label comes through MySprache from the Beschriftung_Heizung
                ' setting. The final energy heating row uses the same setting, so changing it
                ' relabels both tables.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Heizung),
                                                                                               3,
                                                                                               "kWh",
                                                                                               FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p), 0),
                                                                                               FormatNumber(.Januar, Nachkomma_sprache),
                                                                                               FormatNumber(.Februar, Nachkomma_sprache),
                                                                                               FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                               FormatNumber(.April, Nachkomma_sprache),
                                                                                               FormatNumber(.Mai, Nachkomma_sprache),
                                                                                               FormatNumber(.Juni, Nachkomma_sprache),
                                                                                               FormatNumber(.Juli, Nachkomma_sprache),
                                                                                               FormatNumber(.August, Nachkomma_sprache),
                                                                                               FormatNumber(.September, Nachkomma_sprache),
                                                                                               FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                               FormatNumber(.November, Nachkomma_sprache),
                                                                                               FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Lüftung
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p
                ' Ventilation share of primary energy, from Q_v_p. Its label comes from the
                ' Beschriftung_Luftaufbereitung setting, which the final energy ventilation row
                ' reuses.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Luftaufbereitung),
                                                                                                3,
                                                                                                "kWh",
                                                                                                FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p), 0),
                                                                                                FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                FormatNumber(.April, Nachkomma_sprache),
                                                                                                FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                FormatNumber(.August, Nachkomma_sprache),
                                                                                                FormatNumber(.September, Nachkomma_sprache),
                                                                                                FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                FormatNumber(.November, Nachkomma_sprache),
                                                                                                FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Kühlung
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p
                ' Cooling share of primary energy, the last part under the primary energy total.
                ' The final energy header that follows only passes its first label through
                ' MySprache. Its year and month headers are literal German abbreviations.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Klima),
                                                                                              3,
                                                                                              "kWh",
                                                                                              FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p), 0),
                                                                                              FormatNumber(.Januar, Nachkomma_sprache),
                                                                                              FormatNumber(.Februar, Nachkomma_sprache),
                                                                                              FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                              FormatNumber(.April, Nachkomma_sprache),
                                                                                              FormatNumber(.Mai, Nachkomma_sprache),
                                                                                              FormatNumber(.Juni, Nachkomma_sprache),
                                                                                              FormatNumber(.Juli, Nachkomma_sprache),
                                                                                              FormatNumber(.August, Nachkomma_sprache),
                                                                                              FormatNumber(.September, Nachkomma_sprache),
                                                                                              FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                              FormatNumber(.November, Nachkomma_sprache),
                                                                                              FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Endenergie
            Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Endenergie),
                                                                                              0,
                                                                                              "",
                                                                                              "Jahr",
                                                                                              "Jan",
                                                                                              "Feb",
                                                                                              "Mrz",
                                                                                              "Apr",
                                                                                              "Mai",
                                                                                              "Jun",
                                                                                              "Jul",
                                                                                              "Aug",
                                                                                              "Sep",
                                                                                              "Okt",
                                                                                              "Nov",
                                                                                              "Dez"))


            'Endenergie gesamt
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW
                ' Final energy total, from Q_f_HW, laid out like the primary energy total: year
                ' from Jahressumme with zero decimals, months with Nachkomma_sprache still 0. It
                ' uses the same Beschriftung_View_Gesamt setting as the primary total, so only the
                ' header row before each one tells the two apart.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Gesamt),
                                                                                               1,
                                                                                               "kWh",
                                                                                               FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_f_HW), 0),
                                                                                               FormatNumber(.Januar, Nachkomma_sprache),
                                                                                               FormatNumber(.Februar, Nachkomma_sprache),
                                                                                               FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                               FormatNumber(.April, Nachkomma_sprache),
                                                                                               FormatNumber(.Mai, Nachkomma_sprache),
                                                                                               FormatNumber(.Juni, Nachkomma_sprache),
                                                                                               FormatNumber(.Juli, Nachkomma_sprache),
                                                                                               FormatNumber(.August, Nachkomma_sprache),
                                                                                               FormatNumber(.September, Nachkomma_sprache),
                                                                                               FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                               FormatNumber(.November, Nachkomma_sprache),
                                                                                               FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Warmwasser
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW
                ' Each final energy row mirrors a primary energy row with the same label setting
                ' and second argument, so the two tables line up row for row. Adding a service to
                ' one table and not the other breaks that pairing.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Warmwasser),
                                                                                               3,
                                                                                               "kWh",
                                                                                               FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW), 0),
                                                                                               FormatNumber(.Januar, Nachkomma_sprache),
                                                                                               FormatNumber(.Februar, Nachkomma_sprache),
                                                                                               FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                               FormatNumber(.April, Nachkomma_sprache),
                                                                                               FormatNumber(.Mai, Nachkomma_sprache),
                                                                                               FormatNumber(.Juni, Nachkomma_sprache),
                                                                                               FormatNumber(.Juli, Nachkomma_sprache),
                                                                                               FormatNumber(.August, Nachkomma_sprache),
                                                                                               FormatNumber(.September, Nachkomma_sprache),
                                                                                               FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                               FormatNumber(.November, Nachkomma_sprache),
                                                                                               FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Heizung
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW
                ' The twelve month arguments fill the Jan to Dez columns by position, so they must
                ' stay in calendar order in every row.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Heizung),
                                                                                               3,
                                                                                               "kWh",
                                                                                               FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW), 0),
                                                                                               FormatNumber(.Januar, Nachkomma_sprache),
                                                                                               FormatNumber(.Februar, Nachkomma_sprache),
                                                                                               FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                               FormatNumber(.April, Nachkomma_sprache),
                                                                                               FormatNumber(.Mai, Nachkomma_sprache),
                                                                                               FormatNumber(.Juni, Nachkomma_sprache),
                                                                                               FormatNumber(.Juli, Nachkomma_sprache),
                                                                                               FormatNumber(.August, Nachkomma_sprache),
                                                                                               FormatNumber(.September, Nachkomma_sprache),
                                                                                               FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                               FormatNumber(.November, Nachkomma_sprache),
                                                                                               FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Lüftung
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW
                ' Ventilation share of final energy, from Q_v_f_HW, with second argument 3 like
                ' its siblings.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Luftaufbereitung),
                                                                                                3,
                                                                                                "kWh",
                                                                                                FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW), 0),
                                                                                                FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                FormatNumber(.April, Nachkomma_sprache),
                                                                                                FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                FormatNumber(.August, Nachkomma_sprache),
                                                                                                FormatNumber(.September, Nachkomma_sprache),
                                                                                                FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                FormatNumber(.November, Nachkomma_sprache),
                                                                                                FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Kühlung
            With VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW
                ' Cooling share of final energy, the last row whose months use zero decimals
                ' before the switch for the Teil 2 block. The spacer row follows directly.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Klima),
                                                                                              3,
                                                                                              "kWh",
                                                                                              FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW), 0),
                                                                                              FormatNumber(.Januar, Nachkomma_sprache),
                                                                                              FormatNumber(.Februar, Nachkomma_sprache),
                                                                                              FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                              FormatNumber(.April, Nachkomma_sprache),
                                                                                              FormatNumber(.Mai, Nachkomma_sprache),
                                                                                              FormatNumber(.Juni, Nachkomma_sprache),
                                                                                              FormatNumber(.Juli, Nachkomma_sprache),
                                                                                              FormatNumber(.August, Nachkomma_sprache),
                                                                                              FormatNumber(.September, Nachkomma_sprache),
                                                                                              FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                              FormatNumber(.November, Nachkomma_sprache),
                                                                                              FormatNumber(.Dezember, Nachkomma_sprache)))
            End With

            'Leerzeile
            Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("" & ChrW(&HA0), 2, "", "", "", "", "", "", "", "", "", "", "", "", "", ""))

            ' The Teil 2 rows below show their months with one decimal, while their year cells
            ' stay at a fixed 0. The row added just above separates the energy tables from the
            ' Teil 2 tables. Its label is a single non-breaking space (ChrW(&HA0)) rather than an
            ' empty string, and every other cell is empty. It is also the only row built with 2 as
            ' its second argument.
            Nachkomma_sprache = 1

            ' Every row from here to the matching End With reads from
            ' VB_Wohnbau_18599_Referenzgebaeude, a different name from the
            ' VB_Allgemein.Wohnbau_18599_Referenzgebaeude used for the energy rows above. Inside a
            ' nested With a leading dot refers to the inner object, so .Jahr under Q_h_b is the
            ' year of Q_h_b. After each inner End With the dot refers to this object again, which
            ' is what lets the next block start with .Q_sink_Normal or .Q_source_Normal. A row
            ' inside a nested block that needs a member of this outer object has to spell out the
            ' full name.
            With VB_Wohnbau_18599_Referenzgebaeude
                ' This header's label is the literal string "DIN V 18599 Teil 2", not a settings
                ' entry passed through MySprache. It prints the same text whatever MySprache
                ' returns for the other headers.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("DIN V 18599 Teil 2",
                                                                                               0,
                                                                                               "",
                                                                                               "Jahr",
                                                                                               "Jan",
                                                                                               "Feb",
                                                                                               "Mrz",
                                                                                               "Apr",
                                                                                               "Mai",
                                                                                               "Jun",
                                                                                               "Jul",
                                                                                               "Aug",
                                                                                               "Sep",
                                                                                               "Okt",
                                                                                               "Nov",
                                                                                               "Dez"))

                'Netto-Heizenergiebedarf
                With .Q_h_b
                    ' From here on the year cell is the record's own Jahr member rather than a
                    ' Jahressumme call. It keeps zero decimals while the months now show one. With
                    ' German regional settings a month of 1234.56 prints "1.234,6" and a year of
                    ' 15432.1 prints "15.432". Net heating demand has second argument 1 and sits
                    ' directly under the Teil 2 header, with no header of its own.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Heizbedarf),
                                                                                                    1,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'Wärmesenken
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Waermesenken),
                                                                                                0,
                                                                                                "",
                                                                                                "Jahr",
                                                                                                "Jan",
                                                                                                "Feb",
                                                                                                "Mrz",
                                                                                                "Apr",
                                                                                                "Mai",
                                                                                                "Jun",
                                                                                                "Jul",
                                                                                                "Aug",
                                                                                                "Sep",
                                                                                                "Okt",
                                                                                                "Nov",
                                                                                                "Dez"))

                'Wärmesenken gesamt
                With .Q_sink_Normal.Value
                    ' Q_sink_Normal is not formatted itself; its Value carries Jahr and the months
                    ' for the total row. Both the sink and the source groups follow one pattern. A
                    ' group row reads the group's .Value, while a part row reads the member record
                    ' directly, for example Q_T.Value against Q_T.Q_T_e.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Qsink",
                                                                                                    1,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'Transmission gesamt
                With .Q_sink_Normal.Q_T.Value
                    ' Transmission within the sinks, second argument 3, followed by its three
                    ' parts at 4 in the order Q_T_e, Q_T_u, Q_T_s. The labels write the subscripts
                    ' with commas (Q_T,e), while the members use underscores, and the label is
                    ' what prints.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T",
                                                                                                    3,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                ' Part rows read the member record directly, without .Value; only group rows go
                ' through .Value.
                With .Q_sink_Normal.Q_T.Q_T_e
                    ' This is the first transmission part under the sinks and the 19th row in the
                    ' list. Its year comes from Q_T_e's own Jahr with zero decimals, and its
                    ' months use the 1 set after the spacer. A Jahr of 8765.4 prints "8.765" and a
                    ' Januar of 2345.67 prints "2.345,7" with German regional settings. The label
                    ' is fixed text and is not passed through MySprache, so it prints the same
                    ' whatever language the settings give.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,e",
                                                                                                    4,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                ' The order e, u, s is repeated under the sources and in the heating load block,
                ' so the transmission rows line up across all three tables.
                With .Q_sink_Normal.Q_T.Q_T_u
                    ' The year cell and the month cells are rounded separately, to zero and one
                    ' decimal. Twelve months of 100.04 print "100,0" each, yet a Jahr of 1200.48
                    ' prints "1.200". This happens even when Jahr holds the exact sum of the
                    ' months, so the printed cells of this row need not add up to the printed
                    ' year.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,u",
                                                                                                    4,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                ' Last transmission part under the sinks, still with one month decimal.
                With .Q_sink_Normal.Q_T.Q_T_s
                    ' This is the 21st row. The Q_V total that follows starts a new With on the
                    ' outer object, so this row's End With has to come before it. If reading any
                    ' member of Q_T_s throws, the Catch runs, and the list keeps the 20 rows added
                    ' before this one.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,s",
                                                                                                    4,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'Lüftungwärmeverluste gesamt
                With .Q_sink_Normal.Q_V.Value
                    ' Ventilation within the sinks, second argument 3, followed by its parts inf,
                    ' win and mech at 4. The same three members appear in the same order under the
                    ' sources and in the heating load block.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V",
                                                                                                    3,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With
                'infiltration
                With .Q_sink_Normal.Q_V.Q_V_inf
                    ' Infiltration part of Q_V, read from Q_V_inf directly.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,inf",
                                                                                                    4,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With
                'Fenster
                With .Q_sink_Normal.Q_V.Q_V_win
                    ' Window part of Q_V, read from Q_V_win directly.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,win",
                                                                                                    4,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With
                'Lüftung
                With .Q_sink_Normal.Q_V.Q_V_mech
                    ' Here Q_V_mech prints as Q_V,mech; the heating load block labels the same
                    ' member name differently.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,mech",
                                                                                                    4,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'innere Wärmequellen
                With .Q_sink_Normal.Q_L_sink.Value
                    ' Internal sinks come from Q_L_sink.Value but print with the label Q_I,sink.
                    ' The member uses L and the label uses I, so matching printout to code needs
                    ' both spellings. The sources group reads Q_L_source and prints Q_L,source.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_I,sink",
                                                                                                    3,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'solare Einstrahlung
                With .Q_sink_Normal.Q_S.Value
                    ' Solar row within the sinks, from Q_sink_Normal.Q_S.Value. Under the sinks it
                    ' has one part, Q_S_op, while under the sources it has three: tr, op and ti.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_S",
                                                                                                    3,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                ' Q_S_op is the only solar part listed under the sinks. Q_S_tr and Q_S_ti are read
                ' only from Q_source_Normal further down. The sink table therefore shows one row
                ' at level 4 below its Q_S total, while the source table shows three.
                With .Q_sink_Normal.Q_S.Q_S_op
                    ' This is the 28th row, at level 4 under the sink Q_S row at 3. The Q_c,sink
                    ' row that follows steps back to 3. The label "Q_S,op" is the same as the one
                    ' used for Q_source_Normal.Q_S.Q_S_op below, so only the Wärmesenken and
                    ' Wärmequellen headers tell the two apart in print.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_S,op",
                                                                                                    4,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With


                'Wärmeverluste Kühlung
                With .Q_sink_Normal.Q_C_sink.Value
                    ' Cooling sinks from Q_C_sink.Value, printed as Q_c,sink with a lower-case c.
                    ' It is the last sink row before the sources header is added.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_c,sink",
                                                                                                    3,
                                                                                                    "kWh",
                                                                                                    FormatNumber(.Jahr, 0),
                                                                                                    FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                    FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                    FormatNumber(.April, Nachkomma_sprache),
                                                                                                    FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                    FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                    FormatNumber(.August, Nachkomma_sprache),
                                                                                                    FormatNumber(.September, Nachkomma_sprache),
                                                                                                    FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                    FormatNumber(.November, Nachkomma_sprache),
                                                                                                    FormatNumber(.Dezember, Nachkomma_sprache)))
                End With


                'Wärmequellen
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Waermequellen),
                                                                                                0,
                                                                                                "",
                                                                                                "Jahr",
                                                                                                "Jan",
                                                                                                "Feb",
                                                                                                "Mrz",
                                                                                                "Apr",
                                                                                                "Mai",
                                                                                                "Jun",
                                                                                                "Jul",
                                                                                                "Aug",
                                                                                                "Sep",
                                                                                                "Okt",
                                                                                                "Nov",
                                                                                                "Dez"))

                'Wärmequellen gesamt
                With .Q_source_Normal.Value
                    ' Total heat sources from Q_source_Normal.Value, second argument 1 under the
                    ' sources header added just above. The parts follow in this order: solar,
                    ' transmission, ventilation, internal sources.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Qsource",
                                                                                                   1,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With


                'solare Einstrahlung gesamt
                With .Q_source_Normal.Q_S.Value
                    ' Solar sources, second argument 3, with three parts at 4: Q_S_tr, Q_S_op and
                    ' Q_S_ti.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_S",
                                                                                                   3,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'Transmission transparente Bauteile
                With .Q_source_Normal.Q_S.Q_S_tr
                    ' This is the first of the three solar source parts, row 33, and the order is
                    ' tr, op, ti. Like every part row it reads the member record directly, not
                    ' through .Value. Its months use one decimal: a June of 1876.25 prints
                    ' "1.876,3" with German regional settings, while a Jahr of 9540.7 prints
                    ' "9.541".
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_S,tr",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'solare Einstrahlung
                With .Q_source_Normal.Q_S.Q_S_op
                    ' This row has the same label and level as the sink row "Q_S,op" but reads
                    ' Q_source_Normal.Q_S.Q_S_op, a different record. Changing the label text here
                    ' does not change the sink twin. To keep the two tables labelled alike, both
                    ' Add calls have to be edited.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_S,op",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'solare Einstrahlung
                With .Q_source_Normal.Q_S.Q_S_ti
                    ' The member read here is Q_S_ti, but the printed label is Q_S,op,TI. This
                    ' label does not mirror its member name the way most rows do, and renaming one
                    ' side does not change the other.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_S,op,TI",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'Wärmeverluste Transmission
                With .Q_source_Normal.Q_T.Value
                    ' Transmission sources use the same member names and labels as the sink rows
                    ' but read from Q_source_Normal. Each of these rows therefore has a sink twin
                    ' with an identical label, and only the header row above each group separates
                    ' them in print.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T",
                                                                                                   3,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'Transmission transparente Bauteile
                With .Q_source_Normal.Q_T.Q_T_e
                    ' This is the first transmission part under the sources, row 37. Its label,
                    ' level and cell layout are identical to the sink row for
                    ' Q_sink_Normal.Q_T.Q_T_e. Swapping the With target between Q_sink_Normal and
                    ' Q_source_Normal would silently print the other group's numbers under the
                    ' same label.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,e",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'Transmission opake Bauteile
                With .Q_source_Normal.Q_T.Q_T_u
                    ' This row holds the source value for Q_T_u, level 4, at position 38 in the
                    ' list. Months print with one decimal and the year with none, the same as its
                    ' sink twin. A March of 0.04 prints "0,0", and a negative month keeps its
                    ' sign, for example -12.36 prints "-12,4".
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,u",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'Transmission Erd Bauteile
                With .Q_source_Normal.Q_T.Q_T_s
                    ' Last transmission source part; its label Q_T,s is the same as its sink
                    ' twin's.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,s",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'Wärmeverluste Lüftung
                With .Q_source_Normal.Q_V.Value
                    ' Ventilation sources, second argument 3, followed by inf, win and mech at 4
                    ' in the same order as under the sinks.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V",
                                                                                                   3,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With
                'Infiltration
                With .Q_source_Normal.Q_V.Q_V_inf
                    ' This is the first ventilation part under the sources, row 41. The year comes
                    ' from Q_V_inf's own Jahr, not from the Q_V total above. A change to the
                    ' total's record does not alter this row.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,inf",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With
                'Fenster
                With .Q_source_Normal.Q_V.Q_V_win
                    ' This is the window part of the source ventilation group, row 42, between inf
                    ' and mech. The three parts keep the same order as under the sinks, so
                    ' reordering them here breaks the row-for-row match between the two tables.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,win",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With
                'Lüftungswärme
                With .Q_source_Normal.Q_V.Q_V_mech
                    ' Under the sources, Q_V_mech prints as Q_V,mech, the same as under the sinks.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,mech",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                'innere Wärmequellen
                With .Q_source_Normal.Q_L_source.Value
                    ' Internal sources from Q_L_source.Value, second argument 3, with two parts at
                    ' 4: Q_L_WB and Q_L_h.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_L,source",
                                                                                                   3,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                ' The Q_L_WB part prints with exactly the same label as its parent row,
                ' Q_L,source. Only the second argument (4 instead of 3) and the numbers tell the
                ' two rows apart. Its sibling Q_L_h gets the suffix ,h.
                With .Q_source_Normal.Q_L_source.Q_L_WB
                    ' This is row 45, the first of the two internal source parts. It reads
                    ' Q_L_WB's own Jahr and months, formatted with zero and one decimal. A Jahr of
                    ' 3120.5 prints "3.121", and a December of 260.04 prints "260,0" with German
                    ' regional settings.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_L,source",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                ' Last source row, and the last row whose months use one decimal before the
                ' temperature block.
                With .Q_source_Normal.Q_L_source.Q_L_h
                    ' This is row 46, the last one built while the months use one decimal. The 2
                    ' that is assigned after this With only affects rows added after it. The label
                    ' "Q_L,source,h" extends the parent label with ",h". It is fixed text, not a
                    ' settings entry.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_L,source,h",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   FormatNumber(.Jahr, 0),
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                ' The month cells switch to two decimals here, for the balance indoor
                ' temperatures. FormatNumber turns each number into text inside the Add call, so
                ' the value in effect when a row is built is the one that counts. Later
                ' assignments do not change rows already in the list. With German regional
                ' settings 19.347 prints as "19,35".
                Nachkomma_sprache = 2

                ' In the temperature header the year slot is an empty string instead of "Jahr",
                ' and the row below passes an empty year cell too. The label is a literal, not a
                ' settings entry.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Bilanzinnentemperaturen",
                                                                                                0,
                                                                                                "",
                                                                                                "",
                                                                                                "Jan",
                                                                                                "Feb",
                                                                                                "Mrz",
                                                                                                "Apr",
                                                                                                "Mai",
                                                                                                "Jun",
                                                                                                "Jul",
                                                                                                "Aug",
                                                                                                "Sep",
                                                                                                "Okt",
                                                                                                "Nov",
                                                                                                "Dez"))


                'Zulufttemperatur monatliche Bilanz Heizen
                With .Bilanzinnentemperatur_Heiz_Normal
                    ' Heating balance indoor temperature per month, unit °C, two decimals. No year
                    ' value is read, so the year cell is an empty string.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Heizen",
                                                                                                   1,
                                                                                                   "°C",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                ' Heating hours go back to one decimal, so 312.46 h prints as "312,5" with German
                ' regional settings. Without this assignment the hours would keep the two decimals
                ' set for the temperatures.
                Nachkomma_sprache = 1

                ' Heating time header, with the same empty year column as the temperature header.
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Heizzeit",
                                                                                                0,
                                                                                                "",
                                                                                                "",
                                                                                                "Jan",
                                                                                                "Feb",
                                                                                                "Mrz",
                                                                                                "Apr",
                                                                                                "Mai",
                                                                                                "Jun",
                                                                                                "Jul",
                                                                                                "Aug",
                                                                                                "Sep",
                                                                                                "Okt",
                                                                                                "Nov",
                                                                                                "Dez"))


                'Zulufttemperatur monatliche Bilanz Heizen
                With .Heizzeit_Normal
                    ' Monthly heating hours from Heizzeit_Normal, unit h, one decimal, with no
                    ' year cell.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Heizen",
                                                                                                   1,
                                                                                                   "h",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Februar, Nachkomma_sprache),
                                                                                                   FormatNumber(.Maerz, Nachkomma_sprache),
                                                                                                   FormatNumber(.April, Nachkomma_sprache),
                                                                                                   FormatNumber(.Mai, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juni, Nachkomma_sprache),
                                                                                                   FormatNumber(.Juli, Nachkomma_sprache),
                                                                                                   FormatNumber(.August, Nachkomma_sprache),
                                                                                                   FormatNumber(.September, Nachkomma_sprache),
                                                                                                   FormatNumber(.Oktober, Nachkomma_sprache),
                                                                                                   FormatNumber(.November, Nachkomma_sprache),
                                                                                                   FormatNumber(.Dezember, Nachkomma_sprache)))
                End With

                ' The maximum heating load rows use zero decimals. This is the last change, so
                ' every remaining row of the method uses it. A January value of 4321.6 prints as
                ' "4.322" with German regional settings.
                Nachkomma_sprache = 0

                'Max-Heizleistung
                Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Maximale_Heizleistung),
                                                                                               0,
                                                                                               "",
                                                                                               "",
                                                                                               "Jan",
                                                                                               "",
                                                                                               "",
                                                                                               "",
                                                                                               "",
                                                                                               "",
                                                                                               "",
                                                                                               "",
                                                                                               "",
                                                                                               "",
                                                                                               "",
                                                                                               ""))

                'Wärmeverluste Lüftung
                With .Q_h_max
                    ' Only the January cell is filled, from Q_h_max.Januar. The year cell and the
                    ' other eleven month cells are empty strings, matching the header just above,
                    ' which names only Jan. The unit passed is kWh, and the month is formatted
                    ' with zero decimals.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_h,max",
                                                                                                   1,
                                                                                                   "kWh",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   ""))
                End With

                'Transmission
                With .Q_sink_Heiz.Q_T.Value
                    ' The breakdown under the maximum heating load reads Q_sink_Heiz, not
                    ' Q_sink_Normal. These January values therefore come from a different record
                    ' than the monthly sink rows above, and they need not equal the January cells
                    ' printed there.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T",
                                                                                                   3,
                                                                                                   "kWh",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   ""))
                End With
                'Transmission transparente Bauteile
                With .Q_sink_Heiz.Q_T.Q_T_e
                    ' Transmission parts of Q_sink_Heiz, January only, in the same order e, u, s
                    ' as in the monthly tables.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,e",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   ""))
                End With
                'Transmission opake Bauteile
                With .Q_sink_Heiz.Q_T.Q_T_u
                    ' This row reads the January value of Q_sink_Heiz.Q_T.Q_T_u with zero
                    ' decimals, so 987.6 prints "988". The other eleven month cells and the year
                    ' cell are empty strings. Because of that, this row cannot be compared with
                    ' the monthly Q_T,u rows by column total.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,u",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   ""))
                End With
                'Transmission Erd Bauteile
                With .Q_sink_Heiz.Q_T.Q_T_s
                    ' This is the last transmission part of the maximum heating load breakdown,
                    ' row 56. Only the fifth argument carries a value; it fills the Jan column by
                    ' position. Moving the FormatNumber call to another slot would put the number
                    ' under a different month heading, which the header row leaves blank.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,s",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   ""))
                End With

                'Lüftungswärmeverluste
                With .Q_sink_Heiz.Q_V.Value
                    ' Ventilation of Q_sink_Heiz, January only, second argument 3, followed by
                    ' inf, win and mech at 4.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V",
                                                                                                   3,
                                                                                                   "kWh",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   ""))
                End With
                'Wohn
                With .Q_sink_Heiz.Q_V.Q_V_inf
                    ' Infiltration part of Q_sink_Heiz.Q_V; January only, the other cells empty.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,inf",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   ""))
                End With
                'Fenster
                With .Q_sink_Heiz.Q_V.Q_V_win
                    ' This is the window part of Q_sink_Heiz.Q_V, row 59, with January only. The
                    ' month is rounded to a whole number: 45.5 or more shows the next integer, so
                    ' 45.7 prints "46" and 45.2 prints "45".
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,win",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   ""))
                End With
                'Lüftung
                With .Q_sink_Heiz.Q_V.Q_V_mech
                    ' The Q_V_mech member prints here as Q_V,mech,min. In the monthly sink and
                    ' source tables the same member name prints as Q_V,mech. This is the last row
                    ' the method adds; the outer With closes right after it.
                    Druck_18599_WB(0).ErgebnisseListTeil2Referenzgebaeude.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,mech,min",
                                                                                                   4,
                                                                                                   "kWh",
                                                                                                   "",
                                                                                                   FormatNumber(.Januar, Nachkomma_sprache),
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   "",
                                                                                                   ""))
                End With

            End With


        Catch ex As Exception
            ' Any exception inside the Try ends the method here. The message and stack trace are
            ' shown in a message box and nothing is rethrown. The list was cleared first and rows
            ' are appended one at a time, so the caller keeps every row added before the failing
            ' one and none after it. For example, if a member of Q_source_Normal is Nothing,
            ' reading it throws a NullReferenceException and the table stops after the sink rows.
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub

#End Region

End Class
