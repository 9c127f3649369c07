' Gathers the data that a List & Label report in this form needs. One routine fills a shared list
' of standards according to the project's energy legislation code. Another turns a
' component-procedure number into a caption. A set of registration routines publishes program,
' company and preface values as report variables. ListLabel_anmelden is the entry point that runs
' every registration routine in a fixed order, and the AutoDefineNewPage handler calls it again
' while the designer is active. State is shared through module-level structures such as
' VB_Version, VB_Allgemein, VB_Konstante and the Druck_18599_WB array rather than passed as
' parameters.
#Region "Namespaces"
Imports combit.Reporting
Imports Start.Modul_Projekt
Imports Start.Modul_Konstante
Imports Start.Modul_Allgemein
Imports Start.Modul_do_Energieausweis
Imports Start.Modul_Variablen
Imports my_button
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

#End Region ' Namespaces

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "LL_Variablen"
#End Region

#Region "Liste_Normen"
    ''' <summary>
    ''' Rebuilds the standards list held by the first element of Druck_18599_WB, choosing the
    ''' entries from the legislation code stored for the project. Each entry pairs an edition string
    ''' with a title, and the printed order is the order of the Add calls. Nothing is returned;
    ''' callers read the result from BauteilListNormen.
    ''' </summary>
    Private Sub Liste_Normen_anmelden()
        Try
            ' The value starts at 0. When VB_Version.Typ is neither 6 nor 7 it stays 0, no
            ' legislation case below matches, and the list is left empty after the Clear.
            Dim Energiegesetzgebung As Integer
            ' Type 6 reads the code from the non-residential general data and type 7 from the
            ' residential general data, so the same list logic serves both building kinds.
            Select Case VB_Version.Typ
                Case 6
                    Energiegesetzgebung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                Case 7
                    ' The residential field is converted with CInt so it can be compared against
                    ' the Integer cases below. If the conversion throws, control jumps to the
                    ' Catch before the Clear, and the list keeps whatever entries it had from an
                    ' earlier call.
                    Energiegesetzgebung = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
            End Select

            ' Clearing first keeps repeated calls from appending duplicates. After a successful
            ' call the list holds exactly the entries of one legislation branch, or none.
            Druck_18599_WB(0).BauteilListNormen.Clear()

            Select Case Energiegesetzgebung
                ' Codes 5 and 6 share one list of 16 entries: the legislation title, the eleven
                ' parts of the 18599 series, and four further ISO standards.
                Case 5, 6
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2013-10", "Energieeinsparverordnung 2014 (EnEV 2014)"))
                    ' Chr(160) is the non-breaking space in the Windows ANSI code page, so the
                    ' dash and the following word stay on one line when the report wraps a long
                    ' title.
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 1 -" & Chr(160) & "Allgemeine Bilanzierungsverfahren, Begriffe, Zonierung und Bewertung der Energieträger."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 2 -" & Chr(160) & "Nutzenergiebedarf für Heizen und Kühlen von Gebäudezonen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 3 -" & Chr(160) & "Nutzenergiebedarf für die energetische Luftaufbereitung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 4 -" & Chr(160) & "Nutz- und Endenergiebedarf für Beleuchtung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 5 -" & Chr(160) & "Endenergiebedarf von Heizsysteme."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 6 -" & Chr(160) & "Endenergiebedarf von Wohnungslüftungsanlagen und Luftheizungsanlagen für den Wohnbau."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 7 -" & Chr(160) & "Endenergiebedarf von Raumlufttechnik- und Klimakältesystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 8 -" & Chr(160) & "Nutz- und Endenergiebedarf von Warmwasserbereitungssystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 9 -" & Chr(160) & "End- und Primärenergiebedarf von Kraft-Wärme-Kopplungsanlagen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 10 -" & Chr(160) & "Nutzungsrandbedingungen, Klimadaten."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2011-12", "DIN V 18599 Teil 11 -" & Chr(160) & "Gebäudeautomation."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2008-04", "DIN EN ISO 6946 -" & Chr(160) & "Wärmedurchlasswiderstand und Wärmedurchgangskoeffizient."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2006-12", "DIN EN ISO 10077-1 - Wärmetechnisches Verhalten von Fenstern, Türen und Anschlüssen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2008-09", "DIN EN ISO 13790 - Wärmetechnisches Verhalten von Gebäuden - Berechnung des Heizenergiebedarfs."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2008-04", "DIN EN ISO 13789 -" & Chr(160) & "Wärmetechnisches Verhalten von Gebäuden - Spezifischer Transmissionswärmeverlustkoeffizient."))
                ' Code 8 yields 14 entries: the legislation title, the eleven series parts and two
                ' ISO standards. Codes 7, 9, 11 and 13 match no branch, so for them the list stays
                ' empty.
                Case 8      ' GEG 2020
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2020-08", "Gebaude Energiegesetz 2020 (GEG 2020)"))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 1 -" & Chr(160) & "Allgemeine Bilanzierungsverfahren, Begriffe, Zonierung und Bewertung der Energieträger."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 2 -" & Chr(160) & "Nutzenergiebedarf für Heizen und Kühlen von Gebäudezonen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 3 -" & Chr(160) & "Nutzenergiebedarf für die energetische Luftaufbereitung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 4 -" & Chr(160) & "Nutz- und Endenergiebedarf für Beleuchtung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 5 -" & Chr(160) & "Endenergiebedarf von Heizsysteme."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 6 -" & Chr(160) & "Endenergiebedarf von Wohnungslüftungsanlagen und Luftheizungsanlagen für den Wohnbau."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 7 -" & Chr(160) & "Endenergiebedarf von Raumlufttechnik- und Klimakältesystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 8 -" & Chr(160) & "Nutz- und Endenergiebedarf von Warmwasserbereitungssystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 9 -" & Chr(160) & "End- und Primärenergiebedarf von Kraft-Wärme-Kopplungsanlagen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 10 -" & Chr(160) & "Nutzungsrandbedingungen, Klimadaten."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 11 -" & Chr(160) & "Gebäudeautomation."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2008-04", "DIN EN ISO 6946 -" & Chr(160) & "Wärmedurchlasswiderstand und Wärmedurchgangskoeffizient."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-04", "DIN EN ISO 13789 -" & Chr(160) & "Wärmetechnisches Verhalten von Gebäuden - Spezifischer Transmissionswärmeverlustkoeffizient."))
                ' Code 10 also yields 14 entries in the same order as code 8. Only the title entry
                ' and the edition string of the first ISO standard differ.
                Case 10      ' GEG 2023
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2022-07", "Gebaude Energiegesetz 2023 (GEG 2023)"))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 1 -" & Chr(160) & "Allgemeine Bilanzierungsverfahren, Begriffe, Zonierung und Bewertung der Energieträger."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 2 -" & Chr(160) & "Nutzenergiebedarf für Heizen und Kühlen von Gebäudezonen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 3 -" & Chr(160) & "Nutzenergiebedarf für die energetische Luftaufbereitung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 4 -" & Chr(160) & "Nutz- und Endenergiebedarf für Beleuchtung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 5 -" & Chr(160) & "Endenergiebedarf von Heizsysteme."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 6 -" & Chr(160) & "Endenergiebedarf von Wohnungslüftungsanlagen und Luftheizungsanlagen für den Wohnbau."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 7 -" & Chr(160) & "Endenergiebedarf von Raumlufttechnik- und Klimakältesystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 8 -" & Chr(160) & "Nutz- und Endenergiebedarf von Warmwasserbereitungssystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 9 -" & Chr(160) & "End- und Primärenergiebedarf von Kraft-Wärme-Kopplungsanlagen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 10 -" & Chr(160) & "Nutzungsrandbedingungen, Klimadaten."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 11 -" & Chr(160) & "Gebäudeautomation."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-03", "DIN EN ISO 6946 -" & Chr(160) & "Wärmedurchlasswiderstand und Wärmedurchgangskoeffizient."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-04", "DIN EN ISO 13789 -" & Chr(160) & "Wärmetechnisches Verhalten von Gebäuden - Spezifischer Transmissionswärmeverlustkoeffizient."))
                ' Code 12 repeats the code 10 list entry for entry except for the legislation
                ' title line, again 14 entries.
                Case 12      ' GEG 2024
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2023-10", "Gebaude Energiegesetz 2024 (GEG 2024)"))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 1 -" & Chr(160) & "Allgemeine Bilanzierungsverfahren, Begriffe, Zonierung und Bewertung der Energieträger."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 2 -" & Chr(160) & "Nutzenergiebedarf für Heizen und Kühlen von Gebäudezonen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 3 -" & Chr(160) & "Nutzenergiebedarf für die energetische Luftaufbereitung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 4 -" & Chr(160) & "Nutz- und Endenergiebedarf für Beleuchtung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 5 -" & Chr(160) & "Endenergiebedarf von Heizsysteme."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 6 -" & Chr(160) & "Endenergiebedarf von Wohnungslüftungsanlagen und Luftheizungsanlagen für den Wohnbau."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 7 -" & Chr(160) & "Endenergiebedarf von Raumlufttechnik- und Klimakältesystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 8 -" & Chr(160) & "Nutz- und Endenergiebedarf von Warmwasserbereitungssystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 9 -" & Chr(160) & "End- und Primärenergiebedarf von Kraft-Wärme-Kopplungsanlagen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 10 -" & Chr(160) & "Nutzungsrandbedingungen, Klimadaten."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-09", "DIN V 18599 Teil 11 -" & Chr(160) & "Gebäudeautomation."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-03", "DIN EN ISO 6946 -" & Chr(160) & "Wärmedurchlasswiderstand und Wärmedurchgangskoeffizient."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-04", "DIN EN ISO 13789 -" & Chr(160) & "Wärmetechnisches Verhalten von Gebäuden - Spezifischer Transmissionswärmeverlustkoeffizient."))
                ' Code 14 yields 12 entries: the legislation title and the eleven series parts
                ' under their DIN/TS designation, with no separate ISO entries.
                Case 14      ' GModG 2026

                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2026-xx", "Gebaudemodernisierungsgesetz 2026 (GModG 2026)"))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 1 -" & Chr(160) & "Allgemeine Bilanzierungsverfahren, Begriffe, Zonierung und Bewertung der Energieträger."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 2 -" & Chr(160) & "Nutzenergiebedarf für Heizen und Kühlen von Gebäudezonen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 3 -" & Chr(160) & "Nutzenergiebedarf für die energetische Luftaufbereitung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 4 -" & Chr(160) & "Nutz- und Endenergiebedarf für Beleuchtung."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 5 -" & Chr(160) & "Endenergiebedarf von Heizsysteme."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 6 -" & Chr(160) & "Endenergiebedarf von Wohnungslüftungsanlagen und Luftheizungsanlagen für den Wohnbau."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 7 -" & Chr(160) & "Endenergiebedarf von Raumlufttechnik- und Klimakältesystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 8 -" & Chr(160) & "Nutz- und Endenergiebedarf von Warmwasserbereitungssystemen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 9 -" & Chr(160) & "End- und Primärenergiebedarf von Kraft-Wärme-Kopplungsanlagen."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 10 -" & Chr(160) & "Nutzungsrandbedingungen, Klimadaten."))
                    Druck_18599_WB(0).BauteilListNormen.Add(New Class_Druck_Normen("2025-10", "DIN/TS 18599 Teil 11 -" & Chr(160) & "Gebäudeautomation."))
            End Select


        Catch ex As Exception
            ' An exception only interrupts the sequence of Add calls. Entries added before the
            ' failure stay in the list, so a partial list can reach the report.
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub
#End Region

#Region "Drucke"

    ''' <summary>
    ''' Maps a component-verification procedure number to its caption. The raw caption is read from
    ''' the application settings and passed through MySprache, and that result is returned. Valid
    ''' numbers form the groups 0–8, 11–19, 21–25, 31–35, 41–42 and 51–56. Any other number, for
    ''' example 9, 20 or 36, yields an empty string through Case Else.
    ''' </summary>
    Private Function Bauteilverfahren_Text(ByVal Nummer As Integer) As String
        Try
            ' Assigning the empty string first means the function still returns "" if a settings
            ' lookup or MySprache throws, because the Catch never assigns a result.
            Bauteilverfahren_Text = ""
            Select Case Nummer
                Case 0
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0)
                Case 1
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_1)
                Case 2
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_2)
                Case 3
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_3)
                Case 4
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_4)
                Case 5
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_5)
                Case 6
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_6)
                Case 7
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_7)
                Case 8
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_8)

                Case 11
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_11)
                Case 12
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_12)
                Case 13
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_13)
                Case 14
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_14)
                Case 15
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_15)
                Case 16
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_16)
                Case 17
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_17)
                Case 18
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_18)
                Case 19
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_19)

                Case 21
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_21)
                Case 22
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_22)
                Case 23
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_23)
                Case 24
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_24)
                Case 25
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_25)

                Case 31
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_31)
                Case 32
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_32)
                Case 33
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_33)
                Case 34
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_34)
                Case 35
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_35)

                Case 41
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_41)
                Case 42
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_42)

                Case 51
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_51)
                Case 52
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_52)
                Case 53
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_53)
                Case 54
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_54)
                Case 55
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_55)
                Case 56
                    Bauteilverfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_56)
                Case Else
                    Bauteilverfahren_Text = ""
            End Select
        Catch ex As Exception
            ' After the message box, the caller receives "", so a failed lookup shows up as an
            ' empty caption rather than stopping the caller.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' List &amp; Label raises AutoDefineNewPage when it asks for variables to be defined for a new
    ''' page. This handler answers only in design mode.
    ''' </summary>
    Private Sub ListLabel_AutoDefineNewPage(ByVal sender As Object, ByVal e As combit.Reporting.AutoDefineNewPageEventArgs) Handles ListLabel.AutoDefineNewPage
        ' While Design is True, every section is registered again so the designer offers the full
        ' set of variable names with current values. When Design is False, the handler returns
        ' without touching ListLabel.
        If Design Then
            ListLabel_anmelden()
        End If
    End Sub

    ''' <summary>
    ''' Registers all report data by calling the section routines in a fixed order, with the general
    ''' section first and the standards section last. Each routine shown in this class catches its
    ''' own exceptions, so a failure inside one of them is reported and the next call still runs.
    ''' </summary>
    Private Sub ListLabel_anmelden()
        Try
            ListLabel_Allgemeines_anmelden()
            ListLabel_Firmendaten_anmelden()
            ListLabel_Vorbemerkung_anmelden()
            ListLabel_Projektadressen_anmelden()
            ListLabel_Randbedingungen_anmelden()

            ListLabel_Ergebnisse_anmelden()
            ListLabel_KfW_anmelden()

            ListLabel_Ergebnissgrafiken_anmelden()

            ListLabel_Bauteile_anmelden()
            ListLabel_Strom_PV_anmelden()
            ListLabel_EEWarmG_anmelden()
            ListLabel_Anlagenuebersicht_anmelden()


            ListLabel_Warmwasser_anmelden()
            ListLabel_Heizung_anmelden()
            ListLabel_Lueftung_anmelden()
            ListLabel_Klima_anmelden()
            ListLabel_Sommerlicher_Waermeschutz_anmelden()

            ListLabel_Normen_anmelden()

        Catch ex As Exception
            ' Reached only for exceptions that a called routine does not handle itself. In that
            ' case, the calls after the failing one are skipped for this registration pass.
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Publishes program identity, office line, page count, issue date and the selected style as
    ''' variables under the "Allgemein." prefix. It also puts the name "Lizenzname" on the
    ''' designer's read-only object list.
    ''' </summary>
    Private Sub ListLabel_Allgemeines_anmelden()
        Try
            With ListLabel
                ' Name and version are joined into one string: for example, name "Abc" with
                ' version "2.5" gives "Abc [2.5]".
                .Variables.Add("Allgemein.Programmname", VB_Version.Programmname & " [" & VB_Version.Versionsnummer & "]")
                .Variables.Add("Allgemein.Herstellername", VB_Version.Herstellername)
                .Variables.Add("Allgemein.Lizenzname", VB_Version.Lizenzname)
                .Variables.Add("Allgemein.Buerozeile", VB_Konstante.Firmendaten.Buerozeile)
                .Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                ' FormatDateTime with ShortDate keeps only the date part and uses the current
                ' culture's short date pattern, so the printed format follows the regional
                ' settings of the machine.
                .Variables.Add("Allgemein.Ausstellungsdatum", FormatDateTime(VB_Allgemein.Energieausweis.Ausstellungsdatum, DateFormat.ShortDate))

                ' The item data of the selected style entry decides the value, not its position in
                ' the list. Item data 0 is registered as 1 and item data 1 as 0, so the first two
                ' style codes are swapped.
                Select Case VB6.GetItemData(Auswahl_Style, Auswahl_Style.SelectedIndex)
                    Case 0
                        .Variables.Add("Allgemein.Style", 1)
                    Case 1
                        .Variables.Add("Allgemein.Style", 0)
                    ' Any other item data is passed through unchanged: item data 3 is registered
                    ' as 3.
                    Case Else
                        .Variables.Add("Allgemein.Style", VB6.GetItemData(Auswahl_Style, Auswahl_Style.SelectedIndex))
                End Select

                ' Adding the name to the designer workspace's read-only objects keeps an object
                ' with that name from being edited in the designer. Variable registration above is
                ' not affected.
                .DesignerWorkspace.ReadOnlyObjects.Add("Lizenzname")

            End With
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the fields of VB_Konstante.Firmendaten one to one into variables with the
    ''' "Firmendaten." prefix, so layouts can reference each value by name. The same structure also
    ''' supplies the office line registered in the general section.
    ''' </summary>
    Private Sub ListLabel_Firmendaten_anmelden()
        Try
            With ListLabel
                .Variables.Add("Firmendaten.Name_1", VB_Konstante.Firmendaten.Name_1)
                .Variables.Add("Firmendaten.Name_2", VB_Konstante.Firmendaten.Name_2)
                .Variables.Add("Firmendaten.Name_3", VB_Konstante.Firmendaten.Name_3)
                .Variables.Add("Firmendaten.Strasse", VB_Konstante.Firmendaten.Strasse)
                .Variables.Add("Firmendaten.PLZ", VB_Konstante.Firmendaten.PLZ)
                .Variables.Add("Firmendaten.Ort", VB_Konstante.Firmendaten.Ort)
                .Variables.Add("Firmendaten.Telefon", VB_Konstante.Firmendaten.Telefon)
                .Variables.Add("Firmendaten.Fax", VB_Konstante.Firmendaten.Fax)
                .Variables.Add("Firmendaten.Email", VB_Konstante.Firmendaten.Email)
                .Variables.Add("Firmendaten.dena", VB_Konstante.Firmendaten.dena)
                .Variables.Add("Firmendaten.Bafa", VB_Konstante.Firmendaten.Bafa)
            End With
        Catch ex As Exception
            ' As in the other registration routines, the failure is only shown, and
            ' ListLabel_anmelden goes on with the next section.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Registers the project's preface as the single variable "Vorbemerkung.Text". The value is
    ''' passed as stored in VB_Allgemein, without formatting or trimming.
    ''' </summary>
    Private Sub ListLabel_Vorbemerkung_anmelden()
        Try
            With ListLabel
                .Variables.Add("Vorbemerkung.Text", VB_Allgemein.Vorbemerkung)
            End With
        Catch ex As Exception
            ' The exception is reported here rather than propagated, so the remaining sections in
            ' ListLabel_anmelden are still registered.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
#End Region

End Class
