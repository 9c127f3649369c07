' Builds the second results list for the residential DIN V 18599 printout by clearing the list
' held in Druck_18599_WB(0) and refilling it with Class_Druck_Ergebnisse_Teil2 rows. Each row is
' built from a label, a level number, a unit, a year column and twelve month columns, all passed
' in as already formatted strings. The primary and final energy blocks read from
' VB_Allgemein.Wohnbau_18599, and the sink, source, temperature, heating time and heating load
' blocks read from VB_Wohnbau_18599. The local variable i sets the decimal places of the month
' columns and is reassigned between blocks, so each row uses whatever value i holds when that row
' is built.
Imports System.Math

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits Form

#Region "Listen anmelden"


    ''' <summary>
    ''' Rebuilds ErgebnisseListTeil2 from scratch, so a second call gives the same rows again
    ''' instead of appending duplicates. Rows are appended in a fixed order, and the second
    ''' constructor argument follows one pattern throughout: 0 for header rows, 1 for a block total,
    ''' 3 for a component, 4 for a member of that component, and 2 for the single spacer row. Moving
    ''' an Add call moves that row to a new place in the list.
    ''' </summary>
    Private Sub Liste_Teil2_anmelden()
        ' All rows are built inside one Try. If any Add or FormatNumber call throws, the method
        ' stops at that point, and the list stays cleared except for the rows already added.
        Try
            ' Ergebnisswerte in Liste ablegen
            Dim i As Integer = 0 ' Anzahl der Dezimalstellen

            ' i holds the number of decimal places for the month columns only, because every year
            ' column is formatted with 0. The energy blocks use 0, so for example 1234.56 kWh is
            ' shown as 1.235 under German regional settings.
            i = 0

            ' Liste: Endenergie
            Druck_18599_WB(0).ErgebnisseListTeil2.Clear()

            '**
            ' Kopfzeile
            Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Primaerenergie), 0, "",
                                                               "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
            ' Zeile1: Primärenergiebedarf
            With VB_Allgemein.Wohnbau_18599.Q_p
                ' Total primary energy row at level 1. Its year column comes from Jahressumme
                ' called on the same Q_p object, not from a Jahr member, and the With block
                ' supplies the twelve month members.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Gesamt), 1, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_p), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile2: Primärenergie Warmwasser
            With VB_Allgemein.Wohnbau_18599.Q_w_p
                ' Warm water component at level 3. It is built like the total row, with the
                ' literal unit kWh and month values at i decimals, which is 0 here.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Warmwasser), 3, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_w_p), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile3: Primärenergie Heizung
            With VB_Allgemein.Wohnbau_18599.Q_h_p
                ' Heating component of primary energy. The year column again comes from
                ' Jahressumme on Q_h_p, so it stays consistent with how the total row gets its
                ' year value.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Heizung), 3, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_h_p), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile4: Primärenergie Luftaufbereitung
            With VB_Allgemein.Wohnbau_18599.Q_v_p
                ' Air handling component at level 3. Its data comes from Q_v_p and its label from
                ' MySprache applied to the matching setting.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Luftaufbereitung), 3, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_v_p), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile5: Primärenergie Klima
            With VB_Allgemein.Wohnbau_18599.Q_c_p
                ' Cooling component, the last row of the primary energy block. The final energy
                ' header is added directly after it.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Klima), 3, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_c_p), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With


            ' ****************************************************************

            'Kopfzeile
            Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Endenergie), 0, "",
                                                               "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))

            ' Zeile2: Endenergiebedarf
            With VB_Allgemein.Wohnbau_18599.Q_f_HW
                ' Total final energy row, built like the primary block but from the _f_HW objects.
                ' It comes right after its own header row, which keeps it apart from the primary
                ' energy rows above.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Gesamt), 1, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_f_HW), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile4: Endenergie Warmwasser
            With VB_Allgemein.Wohnbau_18599.Q_w_f_HW
                ' Warm water final energy at level 3. It reuses the same label setting as the
                ' primary energy warm water row, and only the data object Q_w_f_HW differs.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Warmwasser), 3, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_w_f_HW), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile5: Endenergie Heizung
            With VB_Allgemein.Wohnbau_18599.Q_h_f_HW
                ' Heating final energy, with the year column taken from Jahressumme on Q_h_f_HW.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Heizung), 3, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_h_f_HW), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile6: Endenergie Luftaufbereitung
            With VB_Allgemein.Wohnbau_18599.Q_v_f_HW
                ' Air handling final energy at level 3, read from Q_v_f_HW.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Luftaufbereitung), 3, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_v_f_HW), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile7: Endenergie Klima
            With VB_Allgemein.Wohnbau_18599.Q_c_f_HW
                ' Cooling final energy, the last data row before the spacer row. The spacer uses a
                ' non-breaking space (ChrW(160)) as its label, not an empty string, and level 2,
                ' with all other columns empty.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_Klima), 3, "kWh", FormatNumber(Jahressumme(VB_Allgemein.Wohnbau_18599.Q_c_f_HW), 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With

            ' Zeile
            Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(ChrW(160), 2, "", "", "", "", "", "", "", "", "", "", "", "", "", ""))




            ' ****************************************************************
            ' ****************************************************************
            ' ****************************************************************
            ' ****************************************************************
            i = 0

            ' Liste: DIN V 18599 Teil 2
            ' Kopfzeile
            Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("DIN V 18599 Teil 2", 0, "",
                                                               "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))

            ' Zeile2
            With VB_Wohnbau_18599.Q_h_b
                ' Heating demand row at level 1. From here on, every year column reads the .Jahr
                ' member and formats it with 0 decimals, and Jahressumme is no longer used. i was
                ' reset to 0 just before, so the months also show whole kWh.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Heizbedarf), 1, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With


            ' ****************************************************************
            ' ********* Wärme-/Kälte-senken **********************************
            ' ****************************************************************

            Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Waermesenken), 0, "",
                                                               "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))


            ' Zeile1: Wärme-/Kältesenken
            With VB_Wohnbau_18599.Q_sink_Normal.Value
                ' Total row of the sinks block, read from Q_sink_Normal.Value. Component rows
                ' below read the .Value of Q_T, Q_V, Q_L_sink, Q_S and Q_C_sink, while member rows
                ' read the fields of those nodes directly, with no .Value.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Qsink", 1, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With


            ' Zeile2: Wärmesenken
            ' #5.10
            With VB_Wohnbau_18599.Q_sink_Normal.Q_T.Value
                ' Q_T component at level 3. The three level 4 rows for Q_T_e, Q_T_u and Q_T_s must
                ' follow directly after it to stay grouped under it.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T", 3, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile2
            ' #5.12
            With VB_Wohnbau_18599.Q_sink_Normal.Q_T.Q_T_e
                ' First member of Q_T, read without .Value because Q_T_e itself carries the Jahr
                ' and month members.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,e", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile2.1
            With VB_Wohnbau_18599.Q_sink_Normal.Q_T.Q_T_u
                ' Second member of Q_T at level 4, read from Q_T_u.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,u", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile2.2
            With VB_Wohnbau_18599.Q_sink_Normal.Q_T.Q_T_s
                ' Third member of Q_T. The next row returns to level 3 for Q_V.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,s", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile3
            With VB_Wohnbau_18599.Q_sink_Normal.Q_V.Value
                ' Q_V component at level 3. It is followed by its members Q_V_inf, Q_V_win and
                ' Q_V_mech at level 4, in that order.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V", 3, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile3.1
            With VB_Wohnbau_18599.Q_sink_Normal.Q_V.Q_V_inf
                ' First member of Q_V, read from Q_V_inf.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,inf", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile3.2
            With VB_Wohnbau_18599.Q_sink_Normal.Q_V.Q_V_win
                ' Second member of Q_V, read from Q_V_win.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,win", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile3.3
            With VB_Wohnbau_18599.Q_sink_Normal.Q_V.Q_V_mech
                ' Third member of Q_V, labelled Q_V,mech here. The heating-load section further
                ' down labels the same member Q_V,mech,min.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,mech", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile5: Wärmesenken _ Wärmeabgabe
            With VB_Wohnbau_18599.Q_sink_Normal.Q_L_sink.Value
                ' Q_L_sink component at level 3. No member rows follow it.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_L,sink", 3, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile6: Kältesenken
            With VB_Wohnbau_18599.Q_sink_Normal.Q_S.Value
                ' Q_S component inside the sinks block. Only one member row, Q_S_op, follows it.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_S", 3, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile6.1
            With VB_Wohnbau_18599.Q_sink_Normal.Q_S.Q_S_op
                ' Single member of Q_S in the sinks block, read from Q_S_op.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_S,op", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' Zeile6
            With VB_Wohnbau_18599.Q_sink_Normal.Q_C_sink.Value
                ' Q_C_sink component at level 3, labelled Q_c,sink, which closes the sinks block.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_c,sink", 3, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With


            ' ****************************************************************
            ' ********* Wärmequellen/Kältequellen ****************************
            ' ****************************************************************

            Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Waermequellen), 0, "",
                                                               "Jahr", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))


            ' Zeile1: Wärme-/Kältequellen
            With VB_Wohnbau_18599.Q_source_Normal.Value
                ' Total row of the sources block, read from Q_source_Normal.Value. The rows after
                ' it repeat the sink layout: Q_S, Q_T, Q_V and Q_L_source, each at level 3 with
                ' members at level 4.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Qsource", 1, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With


            ' #6.21
            With VB_Wohnbau_18599.Q_source_Normal.Q_S.Value
                ' Q_S component of the sources, followed by three members: Q_S_tr, Q_S_op and
                ' Q_S_ti.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_S", 3, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.22
            With VB_Wohnbau_18599.Q_source_Normal.Q_S.Q_S_tr
                ' First member of the source Q_S, read from Q_S_tr.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_S,tr", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.23
            With VB_Wohnbau_18599.Q_source_Normal.Q_S.Q_S_op
                ' Second member of the source Q_S, read from Q_S_op.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_S,op", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.c,ti
            With VB_Wohnbau_18599.Q_source_Normal.Q_S.Q_S_ti
                ' Third member of the source Q_S. Its data comes from Q_S_ti, while its label
                ' reads Q_S,op,TI.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_S,op,TI", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With


            ' #6.JS
            With VB_Wohnbau_18599.Q_source_Normal.Q_T.Value
                ' Q_T component of the sources, taken from Q_source_Normal.Q_T.Value. It is
                ' followed by the same three members as the sink Q_T.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T", 3, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.26
            With VB_Wohnbau_18599.Q_source_Normal.Q_T.Q_T_e
                ' First member of the source Q_T, read from Q_T_e.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,e", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.27
            With VB_Wohnbau_18599.Q_source_Normal.Q_T.Q_T_u
                ' Second member of the source Q_T, read from Q_T_u.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,u", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.28
            With VB_Wohnbau_18599.Q_source_Normal.Q_T.Q_T_s
                ' Third member of the source Q_T, read from Q_T_s.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,s", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With


            ' #6.52
            With VB_Wohnbau_18599.Q_source_Normal.Q_V.Value
                ' Q_V component of the sources at level 3, followed by Q_V_inf, Q_V_win and
                ' Q_V_mech.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V", 3, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.53
            With VB_Wohnbau_18599.Q_source_Normal.Q_V.Q_V_inf
                ' First member of the source Q_V, read from Q_V_inf.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,inf", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.54
            With VB_Wohnbau_18599.Q_source_Normal.Q_V.Q_V_win
                ' Second member of the source Q_V, read from Q_V_win.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,win", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #5.10 max
            With VB_Wohnbau_18599.Q_source_Normal.Q_V.Q_V_mech
                ' Third member of the source Q_V, read from Q_V_mech.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,mech", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.x
            With VB_Wohnbau_18599.Q_source_Normal.Q_L_source.Value
                ' Q_L_source component at level 3, read from its .Value.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_L,source", 3, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With

            ' #6.x
            With VB_Wohnbau_18599.Q_source_Normal.Q_L_source.Q_L_WB
                ' Member row at level 4 read from Q_L_WB. It has the same label as its parent row,
                ' so only the level value and the data object tell the two rows apart.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_L,source", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            ' #6.x
            With VB_Wohnbau_18599.Q_source_Normal.Q_L_source.Q_L_h
                ' Second member of Q_L_source, read from Q_L_h. This is the last row of the
                ' sources block.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_L,source,h", 4, "kWh", FormatNumber(.Jahr, 0), FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With


            ' Innentemperaturegrenzen
            '#5.1, ... #5.3
            i = 2
            ' Bilanzinnentemperatur Heizen Normal
            Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Bilanzinnentemperaturen", 0, "",
                                                               "", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
            ' i was set to 2 just above, so the temperatures show two decimals; for example 20.456
            ' becomes 20,46 under German settings. Both the header and this row leave the year
            ' column empty because no yearly temperature is printed.
            With VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
                ' Heating balance temperature row at level 1 with unit °C. The empty fourth
                ' argument is the year column.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Heizen", 1, "°C", "", FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                                                         FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With
            'Heizzeit Normal
            i = 1
            ' i is now 1, so the heating times show one decimal; for example 312.27 h becomes
            ' 312,3 under German settings. As with the temperatures, this header has an empty year
            ' heading.
            Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Heizzeit", 0, "",
                                                               "", "Jan", "Feb", "Mrz", "Apr", "Mai", "Jun", "Jul", "Aug", "Sep", "Okt", "Nov", "Dez"))
            ' The heating times come from Heizzeit_Normal, one value per month.
            With VB_Wohnbau_18599.Heizzeit_Normal
                ' Heating time row at level 1 with unit h and an empty year column.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Heizen", 1, "h", "", FormatNumber(.Januar, i), FormatNumber(.Februar, i), FormatNumber(.Maerz, i), FormatNumber(.April, i), FormatNumber(.Mai, i),
                                                         FormatNumber(.Juni, i), FormatNumber(.Juli, i), FormatNumber(.August, i), FormatNumber(.September, i), FormatNumber(.Oktober, i), FormatNumber(.November, i), FormatNumber(.Dezember, i)))
            End With


            ' #6.18
            i = 0
            ' i is 0 again for the heating load section. Its header fills only the Jan column, and
            ' all other month headings and the year heading are empty strings, to match the rows
            ' below that carry only a January value.
            Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2(MySprache(My.Settings.Beschriftung_View_Maximale_Heizleistung), 0, "",
                                                               "", "Jan", "", "", "", "", "", "", "", "", "", "", ""))
            ' The maximum heating load row reads only .Januar from Q_h_max.
            With VB_Wohnbau_18599.Q_h_max
                ' Level 1 row with the unit kWh, where every column except January is an empty
                ' string.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_h,max", 1, "kWh", "", FormatNumber(.Januar, i), "", "", "", "", "",
                                                         "", "", "", "", "", ""))
            End With


            ' #5.12
            With VB_Wohnbau_18599.Q_sink_Heiz.Q_T.Value
                ' The Q_sink_Heiz rows start here. They are appended under the same header as
                ' Q_h_max, with no header of their own, so they also show only January and an
                ' empty year column.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T", 3, "kWh", "", FormatNumber(.Januar, i), "", "", "", "",
                                                         "", "", "", "", "", "", ""))
            End With
            ' Zeile2
            ' #5.10
            With VB_Wohnbau_18599.Q_sink_Heiz.Q_T.Q_T_e
                ' First member of the heating-load Q_T at level 4, read from Q_T_e.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,e", 4, "kWh", "", FormatNumber(.Januar, i), "", "", "", "",
                                                         "", "", "", "", "", "", ""))
            End With
            ' Zeile2.1
            With VB_Wohnbau_18599.Q_sink_Heiz.Q_T.Q_T_u
                ' Second member of the heating-load Q_T, read from Q_T_u, January only.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,u", 4, "kWh", "", FormatNumber(.Januar, i), "", "", "", "",
                                                         "", "", "", "", "", "", ""))
            End With
            ' Zeile2.2
            With VB_Wohnbau_18599.Q_sink_Heiz.Q_T.Q_T_s
                ' Third member of the heating-load Q_T, read from Q_T_s.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_T,s", 4, "kWh", "", FormatNumber(.Januar, i), "", "", "", "",
                                                         "", "", "", "", "", "", ""))
            End With
            ' Zeile3
            ' #5.53(5.x)
            With VB_Wohnbau_18599.Q_sink_Heiz.Q_V.Value
                ' Q_V component of the heating-load sinks at level 3, read from
                ' Q_sink_Heiz.Q_V.Value.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V", 3, "kWh", "", FormatNumber(.Januar, i), "", "", "", "",
                                                         "", "", "", "", "", "", ""))
            End With
            ' Zeile3.1
            ' #5.54, #5.56
            With VB_Wohnbau_18599.Q_sink_Heiz.Q_V.Q_V_inf
                ' First member of the heating-load Q_V, read from Q_V_inf.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,inf", 4, "kWh", "", FormatNumber(.Januar, i), "", "", "", "",
                                                         "", "", "", "", "", "", ""))
            End With
            ' Zeile3.2
            With VB_Wohnbau_18599.Q_sink_Heiz.Q_V.Q_V_win
                ' Second member of the heating-load Q_V, read from Q_V_win.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,win", 4, "kWh", "", FormatNumber(.Januar, i), "", "", "", "",
                                                         "", "", "", "", "", "", ""))
            End With
            ' Zeile3.3
            ' #5.10 min
            With VB_Wohnbau_18599.Q_sink_Heiz.Q_V.Q_V_mech
                ' Last row of the list. It reads Q_V_mech of Q_sink_Heiz, and its label
                ' Q_V,mech,min sets it apart from the Q_V,mech rows of the sink and source blocks.
                Druck_18599_WB(0).ErgebnisseListTeil2.Add(New Class_Druck_Ergebnisse_Teil2("Q_V,mech,min", 4, "kWh", "", FormatNumber(.Januar, i), "", "", "", "",
                                                         "", "", "", "", "", "", ""))
            End With

        Catch ex As Exception
            ' The message and the stack trace are joined directly into one message box. The
            ' exception is not rethrown, so the caller continues with whatever rows were added
            ' before the failure.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
