' Fills Druck_4108(0).ErgebnisseListMonatsbilanz with the rows of a monthly heat balance table. It
' copies annual and monthly results from VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV and turns
' each number into a formatted string, so the list holds only text. The list is cleared first and
' then rebuilt in a fixed order: a losses block, a gains block and an evaluation block, with a
' blank spacer row after the first two. Each block starts with a header row whose cells hold
' column titles instead of numbers, and each value row keeps the same column layout as its header.
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.SqlServer.Server
Imports Start.Modul_Konstanten
Imports System.Drawing.Drawing2D
Imports System.Windows
Imports Start.Modul_Variablen.VB_Allgemein



Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the list in place and returns nothing. Every row is a
    ''' Class_Druck_Ergebnisse_Monatsbilanz built from sixteen arguments in this order: label, flag,
    ''' unit, year column, then January to December. The flag is True on header and spacer rows and
    ''' False on value rows. The MBV results are only read, never computed here, so they must
    ''' already hold current values when this is called. Calling it again gives the same rows,
    ''' because the list is cleared first.
    ''' </summary>
    Private Sub Liste_Monatsbilanz_anmelden()

        ' Everything, including the Clear, is inside one Try. A failure partway through, for
        ' example an MBV member or Druck_4108(0) that is Nothing, stops the filling at that row.
        ' The rows added before it stay in the list.
        Try


            ' Clearing first stops rows from an earlier call from building up. Without it, every
            ' new call would add another full set of 22 rows below the old ones.
            Druck_4108(0).ErgebnisseListMonatsbilanz.Clear()
            ' Header of the losses block. The label is localised through MySprache from a settings
            ' key, and the flag is True. The unit cell is empty, and the other cells hold the
            ' German column titles "Jahr" and the month abbreviations. These titles are literal
            ' strings, so they are not translated the way the label is.
            Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Verluste),
                                                                                             True,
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


            'Verluste

            '1 HT 

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HT
                ' Transmission heat loss row. It sets the pattern for every value row below. The
                ' year total is formatted with no decimals and each month with one decimal,
                ' through FormatNumber, which follows the current culture. For example, a year
                ' value of 15234.4 becomes "15,234" and a January value of 2345.67 becomes
                ' "2,345.7" under an English culture. A German culture gives "15.234" and
                ' "2.345,7".
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Transmissionswaermeverlust),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With


            '2 HV
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HV
                ' Ventilation heat loss row. It has the same column layout and decimals as the
                ' transmission row above, with the unit kWh.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Lueftungswaermeverlust),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With


            'Nachtabschaltung

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste_Nachtabschaltung
                ' Night setback row, read from MBV.Verluste_Nachtabschaltung. It is placed in the
                ' losses block with the same kWh formatting, with no decimals for the year and one
                ' for each month.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Nachtabschaltung),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With

            'opake Gewinne Wand

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wand_Opak
                ' Opaque wall row, read from MBV.Gewinne_Wand_Opak. Although the source member is
                ' named as a gain, the row is added in the losses block, between the night setback
                ' row and the total losses row.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Opake_Gewinne_Wand),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With


            'opake Gewinne Decke

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Decke_Opak
                ' Opaque ceiling row from MBV.Gewinne_Decke_Opak. It is also placed in the losses
                ' block, right after the wall row.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Opake_Gewinne_Decke),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With

            'Opake Gewinne Dach


            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dach_Opak
                ' Opaque roof row from MBV.Gewinne_Dach_Opak. It is the last single item before
                ' the total of the losses block.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Opake_Gewinne_Dach),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With

            'Gesamtverluste

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste
                ' Total losses row, taken directly from MBV.Verluste rather than summed here. Its
                ' printed values therefore match the stored totals, not the rounded strings of the
                ' rows above. For example, three months of 10.04 each print as 10.0, but a stored
                ' sum of 30.12 prints as 30.1.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Gesamtverluste),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With

            ' Spacer row. Its label is ChrW(160), a non-breaking space, instead of an empty
            ' string, so the label cell still has visible content. All fifteen other text cells
            ' are empty, and the flag is True as on the header rows.
            Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(ChrW(160), True,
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
                                                                                                 "",
                                                                                                 "",
                                                                                                 "",
                                                                                                 ""))


            'Gewinne

            Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Gewinne),
                                                                                             True,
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

            'interne Gewinne

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.QI
                ' Internal gains row from MBV.QI. It is the first value row of the gains block and
                ' uses the same kWh formatting as the loss rows.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Interne_Gewinne),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With

            'Gewinne Fenster
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Fenster_Solar
                ' Solar gains through windows, from MBV.Gewinne_Fenster_Solar. The label comes
                ' from the Fenster settings key.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Fenster),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With

            'Gewinne Dachfenster

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dachfenster_Solar
                ' Solar gains through roof windows, from MBV.Gewinne_Dachfenster_Solar. It has the
                ' same layout and decimals as the window row.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Dachfenster),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With

            'Gewinne TWD

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_TWD
                ' Gains row for TWD, read from MBV.Gewinne_TWD and labelled through the TWD
                ' settings key.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_TWD),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With

            'Gewinne Wintergarten

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wintergarten
                ' Winter garden gains row from MBV.Gewinne_Wintergarten. It is the last single
                ' item of the gains block.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Wintergarten),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With

            'Gesamtgewinne

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne
                ' Total gains row from MBV.Gewinne. Like the total losses row, it shows the stored
                ' total rounded once, not a sum of the printed month values.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Gesamtgewinne),
                                                                                                 False, "kWh",
                                                                                                 FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With


            ' Second spacer row. It separates the gains block from the evaluation block, in the
            ' same form as the first spacer.
            Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(ChrW(160), True,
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
                                                                                                 "",
                                                                                                 "",
                                                                                                 "",
                                                                                                 ""))


            'Auswertung



            Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Auswertung),
                                                                                             True,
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

            'Gamma
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gamma
                ' Gain-to-loss ratio row from MBV.Gamma. The unit and the year cell are both empty
                ' strings, which matches the empty year title in the header just above. Only the
                ' twelve months are filled, each with two decimals because ratios are small
                ' numbers; for example, 0.956 prints as "0.96". Any year value stored in Gamma is
                ' not shown.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Gewinn_Verlustverhaeltnis),
                                                                                                 False, "", "",
                                                                                                FormatNumber(.Januar, 2), FormatNumber(.Februar, 2), FormatNumber(.Maerz, 2), FormatNumber(.April, 2), FormatNumber(.Mai, 2), FormatNumber(.Juni, 2), FormatNumber(.Juli, 2), FormatNumber(.August, 2), FormatNumber(.September, 2), FormatNumber(.Oktober, 2), FormatNumber(.November, 2), FormatNumber(.Dezember, 2)))
            End With

            'Eta
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Eta
                ' Utilisation factor row from MBV.Eta. Like the Gamma row, it is dimensionless,
                ' has no year value and shows two decimals per month.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Ausnutzungsgrad),
                                                                                                 False, "", "",
                                                                                                FormatNumber(.Januar, 2), FormatNumber(.Februar, 2), FormatNumber(.Maerz, 2), FormatNumber(.April, 2), FormatNumber(.Mai, 2), FormatNumber(.Juni, 2), FormatNumber(.Juli, 2), FormatNumber(.August, 2), FormatNumber(.September, 2), FormatNumber(.Oktober, 2), FormatNumber(.November, 2), FormatNumber(.Dezember, 2)))
            End With

            'HWB
            Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Auswertung),
                                                                                             True,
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
            ' The HWB row gets its own header just before this With. That header reuses the
            ' Auswertung label but adds the "Jahr" title back, because this row, unlike Gamma and
            ' Eta, fills the year column.
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.HWB
                ' Heating demand row, the last row of the list. It keeps the kWh format, with no
                ' decimals for the year and one for each month. With this row the list holds 22
                ' rows in total: 4 headers, 2 spacers and 16 value rows.
                Druck_4108(0).ErgebnisseListMonatsbilanz.Add(New Class_Druck_Ergebnisse_Monatsbilanz(MySprache(My.Settings.Beschriftung_Heizwaermebedarf),
                                                                                                 False, "kWh",
                                                                                                FormatNumber(.Jahr, 0), FormatNumber(.Januar, 1), FormatNumber(.Februar, 1), FormatNumber(.Maerz, 1), FormatNumber(.April, 1), FormatNumber(.Mai, 1), FormatNumber(.Juni, 1), FormatNumber(.Juli, 1), FormatNumber(.August, 1), FormatNumber(.September, 1), FormatNumber(.Oktober, 1), FormatNumber(.November, 1), FormatNumber(.Dezember, 1)))
            End With


        Catch ex As exception
            ' The message and the stack trace are joined with no separator into one message box.
            ' No exception is rethrown and no flag is set, so the caller cannot tell from the list
            ' alone whether it is complete.
            MsgBox(ex.Message & ex.StackTrace)
        End Try


    End Sub


End Class
