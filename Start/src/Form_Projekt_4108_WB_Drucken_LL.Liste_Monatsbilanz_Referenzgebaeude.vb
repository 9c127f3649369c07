' Fills Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude with the monthly balance table
' for the reference building, reading finished values from
' VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV and turning them into text rows. The list
' is cleared first and then built by a fixed sequence of Add calls: a losses block, a spacer, a
' gains block, a spacer, and two evaluation blocks, each opened by a header row. Every row is a
' Class_Druck_Ergebnisse_Monatsbilanz carrying a label translated through MySprache, a flag that
' is True for header and spacer rows and False for value rows, a unit, a year cell and twelve
' month cells, all as strings. The method only reads and formats, so MBV must already hold the
' calculated results when it is called.
Option Explicit On

Imports DLL_Structure.Class_Structure
Imports Start.Modul_Variablen

Imports System.Drawing

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Listen anmelden"


    ''' <summary>
    ''' Rebuilds the whole row list on each call. The position of each Add is the position of the
    ''' row in the list, so moving a block here moves it in the output. Every value row must pass
    ''' the unit, the year cell and all twelve month cells in January to December order, matching
    ''' the column headers of the header row above it.
    ''' </summary>
    Private Sub Liste_Monatsbilanz_Referenzgebaeude_anmelden()

        ' Any exception in the formatting or list calls is caught below. Rows added before the
        ' failure stay in the list, so the result may be a partial table.
        Try


            Dim Dez_vorhanden As Boolean()
            ReDim Dez_vorhanden(100)

            ' Clearing first keeps a repeated call from appending a second copy of every row after
            ' the first.
            Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Clear()
            ' Header row for the losses block: flag True, empty unit, "Jahr" in the year cell and
            ' the month abbreviations in the twelve month cells. Only the row label comes from the
            ' settings key through MySprache. The column texts are fixed German strings.
            Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Verluste),
                                           True, "", "Jahr",
                                           "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun",
                                           "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))


            ' Value rows put the yearly total through FormatNumber with 0 decimals and each month
            ' with 1. For example, 1234.56 becomes 1235 in the year cell and 1234.6 in a month
            ' cell, with grouping and decimal characters taken from the current culture. The unit
            ' is fixed to "kWh".
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.HT
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Transmissionswaermeverlust),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With

            ' Same layout as the row above, taken from the HV result set and labelled with the
            ' ventilation heat loss caption.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.HV
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Lueftungswaermeverlust),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With


            ' Row for the losses from night shutdown, read from Verluste_Nachtabschaltung with the
            ' same 0 and 1 decimal rounding.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste_Nachtabschaltung
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Nachtabschaltung),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With

            ' The three opaque gains rows for wall, ceiling and roof are placed inside the losses
            ' block, after the night shutdown row and before the total. Their values are printed
            ' as stored, with no sign change here.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wand_Opak
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Opake_Gewinne_Wand),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With


            ' Opaque ceiling row, same formatting as the wall row above.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Decke_Opak
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Opake_Gewinne_Decke),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With

            ' Opaque roof row, same formatting as the wall row above.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dach_Opak
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Opake_Gewinne_Dach),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With

            ' Closing row of the losses block. Its values come directly from MBV.Verluste. Nothing
            ' in this method adds up the rows above, so the total shows whatever the calculation
            ' stored.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Gesamtverluste),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With

            ' Spacer row between blocks: flag True, every cell an empty string, and the label a
            ' non-breaking space (ChrW(160)) rather than an empty string.
            Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(ChrW(160), True,
                                           "", "",
                                           "", "", "", "", "", "", "", "", "", "", "", ""))


            ' Header row for the gains block. It repeats the layout of the losses header so the
            ' month columns are labelled again.
            Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Gewinne),
                                           True, "", "Jahr",
                                           "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun",
                                           "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))


            ' Internal gains row, read from QI, with the year rounded to whole numbers and the
            ' months to one decimal.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.QI
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Interne_Gewinne),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With


            ' Solar gains through windows. The three rows that follow cover roof windows, TWD and
            ' the Wintergarten, in that order, all with the same layout.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Fenster_Solar
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Fenster),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With

            ' Solar gains through roof windows, from Gewinne_Dachfenster_Solar.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dachfenster_Solar
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Dachfenster),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With

            ' Gains row read from Gewinne_TWD, labelled with the TWD caption.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_TWD
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_TWD),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With

            ' Gains row read from Gewinne_Wintergarten.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wintergarten
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Wintergarten),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With


            ' Total gains row, read from MBV.Gewinne as stored, with no summation of the rows
            ' above.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Gesamtgewinne),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))

            End With

            ' Second spacer row, separating the gains block from the evaluation rows. It is built
            ' the same way as the first spacer.
            Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(ChrW(160), True,
                                           "", "",
                                           "", "", "", "", "", "", "", "", "", "", "", ""))



            ' This evaluation header leaves the year cell empty because the Gamma and Eta rows
            ' below carry no yearly value. The header of a block must match the cells its rows
            ' fill.
            Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Auswertung),
                                           True, "", "",
                                           "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun",
                                           "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))


            ' Ratio row with no unit and an empty year cell. The months are formatted with 2
            ' decimals, so a monthly value of 0.4567 is shown as 0.46 in the current culture's
            ' format.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gamma
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Gewinn_Verlustverhaeltnis),
                                              False, "", "",
                                              FormatNumber(.Januar, 2), FormatNumber(.Februar, 2), FormatNumber(.Maerz, 2), FormatNumber(.April, 2), FormatNumber(.Mai, 2), FormatNumber(.Juni, 2),
                                              FormatNumber(.Juli, 2), FormatNumber(.August, 2), FormatNumber(.September, 2), FormatNumber(.Oktober, 2), FormatNumber(.November, 2), FormatNumber(.Dezember, 2)))

            End With

            ' Eta row, formatted like Gamma: no unit, no year value, two decimals per month.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Eta
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Ausnutzungsgrad),
                                              False, "", "",
                                              FormatNumber(.Januar, 2), FormatNumber(.Februar, 2), FormatNumber(.Maerz, 2), FormatNumber(.April, 2), FormatNumber(.Mai, 2), FormatNumber(.Juni, 2),
                                              FormatNumber(.Juli, 2), FormatNumber(.August, 2), FormatNumber(.September, 2), FormatNumber(.Oktober, 2), FormatNumber(.November, 2), FormatNumber(.Dezember, 2)))

            End With

            ' Second evaluation header, with the same label as the one above but with "Jahr"
            ' filled in, because the heating demand row below has a yearly total.
            Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Auswertung),
                                           True, "", "Jahr",
                                           "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun",
                                           "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
            ' Heating demand row from MBV.HWB, the last row of the table. The year is rounded to 0
            ' decimals and the months to 1, in kWh.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.HWB
                Druck_4108(0).ErgebnisseListMonatsbilanzReferenzgebaeude.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Heizwaermebedarf),
                                              False, "kWh",
                                              FormatNumber(.Jahr, 0),
                                              FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1),
                                              FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With


        Catch ex As Exception
            ' The message and the stack trace are joined with no separator and shown in a message
            ' box. The exception is not rethrown, so the caller carries on with whatever rows were
            ' already added.
            MsgBox(ex.Message + ex.StackTrace)
        End Try


    End Sub


#End Region

End Class
