' Builds the data that the report component prints for this form and registers the report
' variables it offers. Material layer tables, summer heat protection rooms with their windows, and
' the list of applied standards all go into the shared print model Druck_4108(0). The material
' routine appends rows to whatever entry is last in BauteilListBauteilaufbauten, so a caller must
' add that component entry before calling it. In the summer routine, windows are attached to the
' room row added just before them. Every routine catches its own exceptions and shows them in a
' message box, so a failure leaves a partly filled list rather than stopping the print.
Imports combit
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills one of the four material tables of the most recently added component entry; Bereich 1
    ''' to 4 selects Materialliste1 to Materialliste4 and any other value adds nothing. Each table
    ''' gets an inside surface row, one row per filled layer, an outside surface row and a total
    ''' row, and RWert sums their resistances. For example, RSI 0.13, a single layer 0.2 thick with
    ''' Lambda 0.04 (0.2 / 0.04 = 5.0) and RSE 0.04 give a total of 5.17.
    ''' </summary>
    Private Sub Liste_Bauteilaufbauten_Material_anmelden(ByVal Bauteil As Integer, ByVal Bereich As Integer)
        Dim Zeiger As Integer
        Dim Zaehler As Integer
        Dim RWert As Single = 0
        Try
            ' The entry at Count - 1 is the last one added; if the list is empty the index is -1,
            ' which throws and ends in the message box below.
            Dim Zaehler_Bauteilaufbauten As Integer = Druck_4108(0).BauteilListBauteilaufbauten.Count
            With VB_Bauteilaufbauten(Bauteil)
                Select Case Bereich
                    Case 1
                        ' RWert is reset at the start of every case, so each call totals only its
                        ' own region.
                        RWert = 0
                        ' Surface resistance rows leave the number and material columns empty and
                        ' fill only the last (resistance) column.
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste1.Add(New Class_Druck_Materialliste("", "Innenseite", "", "", "", "", "", FormatNumber(.RSIWert, 3)))
                        RWert = RWert + .RSIWert
                        Zeiger = 0
                        ' Layer slots 1 to 15 of this region are scanned. Slots with an empty
                        ' material are skipped, and Zeiger numbers only the printed layers, so
                        ' filled slots 2 and 5 print as layers 1 and 2.
                        For Zaehler = 1 To 15
                            With .Schichtaufbau(Bereich, Zaehler)
                                If .Material <> "" Then
                                    Zeiger = Zeiger + 1
                                    ' The layer resistance is thickness divided by Lambda, shown
                                    ' with three decimals. CWirk and MueMin are passed on without
                                    ' formatting.
                                    Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste1.Add(New Class_Druck_Materialliste(Zeiger, .Material, FormatNumber(.Lambda, 4), FormatNumber(.Dicke, 5), FormatNumber(.Dichte, 0), .CWirk, .MueMin, FormatNumber(.Dicke / .Lambda, 3)))
                                    ' The sum uses the unrounded quotients, so the printed total
                                    ' can differ in the last decimal from the sum of the rounded
                                    ' rows shown above it.
                                    RWert = RWert + .Dicke / .Lambda
                                End If
                            End With
                        Next Zaehler
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste1.Add(New Class_Druck_Materialliste("", "Außenseite", "", "", "", "", "", FormatNumber(.RSEWert, 3)))
                        RWert = RWert + .RSEWert
                        ' The total row comes last, after the outside surface resistance has been
                        ' added.
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste1.Add(New Class_Druck_Materialliste("", "Gesamt", "", "", "", "", "", FormatNumber(RWert, 3)))
                    ' Same sequence as region 1, written to Materialliste2.
                    Case 2
                        RWert = 0
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste2.Add(New Class_Druck_Materialliste("", "Innenseite", "", "", "", "", "", FormatNumber(.RSIWert, 3)))
                        RWert = RWert + .RSIWert
                        Zeiger = 0
                        For Zaehler = 1 To 15
                            With .Schichtaufbau(Bereich, Zaehler)
                                If .Material <> "" Then
                                    Zeiger = Zeiger + 1
                                    Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste2.Add(New Class_Druck_Materialliste(Zeiger, .Material, FormatNumber(.Lambda, 4), FormatNumber(.Dicke, 5), FormatNumber(.Dichte, 0), .CWirk, .MueMin, FormatNumber(.Dicke / .Lambda, 3)))
                                    RWert = RWert + .Dicke / .Lambda
                                End If
                            End With
                        Next Zaehler
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste2.Add(New Class_Druck_Materialliste("", "Außenseite", "", "", "", "", "", FormatNumber(.RSEWert, 3)))
                        RWert = RWert + .RSEWert
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste2.Add(New Class_Druck_Materialliste("", "Gesamt", "", "", "", "", "", FormatNumber(RWert, 3)))
                    ' Same sequence as region 1, written to Materialliste3.
                    Case 3
                        RWert = 0
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste3.Add(New Class_Druck_Materialliste("", "Innenseite", "", "", "", "", "", FormatNumber(.RSIWert, 3)))
                        RWert = RWert + .RSIWert
                        Zeiger = 0
                        For Zaehler = 1 To 15
                            With .Schichtaufbau(Bereich, Zaehler)
                                If .Material <> "" Then
                                    Zeiger = Zeiger + 1
                                    Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste3.Add(New Class_Druck_Materialliste(Zeiger, .Material, FormatNumber(.Lambda, 4), FormatNumber(.Dicke, 5), FormatNumber(.Dichte, 0), .CWirk, .MueMin, FormatNumber(.Dicke / .Lambda, 3)))
                                    RWert = RWert + .Dicke / .Lambda
                                End If
                            End With
                        Next Zaehler
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste3.Add(New Class_Druck_Materialliste("", "Außenseite", "", "", "", "", "", FormatNumber(.RSEWert, 3)))
                        RWert = RWert + .RSEWert
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste3.Add(New Class_Druck_Materialliste("", "Gesamt", "", "", "", "", "", FormatNumber(RWert, 3)))
                    ' Same sequence as region 1, written to Materialliste4.
                    Case 4
                        RWert = 0
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste4.Add(New Class_Druck_Materialliste("", "Innenseite", "", "", "", "", "", FormatNumber(.RSIWert, 3)))
                        RWert = RWert + .RSIWert
                        Zeiger = 0
                        For Zaehler = 1 To 15
                            With .Schichtaufbau(Bereich, Zaehler)
                                If .Material <> "" Then
                                    Zeiger = Zeiger + 1
                                    Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste4.Add(New Class_Druck_Materialliste(Zeiger, .Material, FormatNumber(.Lambda, 4), FormatNumber(.Dicke, 5), FormatNumber(.Dichte, 0), .CWirk, .MueMin, FormatNumber(.Dicke / .Lambda, 3)))
                                    RWert = RWert + .Dicke / .Lambda
                                End If
                            End With
                        Next Zaehler
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste4.Add(New Class_Druck_Materialliste("", "Außenseite", "", "", "", "", "", FormatNumber(.RSEWert, 3)))
                        RWert = RWert + .RSEWert
                        Druck_4108(0).BauteilListBauteilaufbauten(Zaehler_Bauteilaufbauten - 1).Materialliste4.Add(New Class_Druck_Materialliste("", "Gesamt", "", "", "", "", "", FormatNumber(RWert, 3)))
                End Select
            End With

        Catch ex As Exception
            ' The exception is shown and swallowed; rows already added to the table stay in place.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the summer heat protection list from scratch. The list is cleared first, then one
    ''' row is added for every named room from 1 to VB_Anzahl_Sommerlicher_Waermeschutz_Raum, and
    ''' the active windows of each room are nested under it.
    ''' </summary>
    Private Sub Liste_SommerlicherWaermeschutz_anmelden()
        Try
            Dim Raum_Zaehler As Integer
            Dim Fenster_Zaehler As Single
            ' Only the first few slots of these buffers are used. They are reused for every room
            ' and window and overwritten each time before use.
            Dim CStringRaum(100) As String
            Dim CSingleRaum(100) As Single
            Dim CStringFenster(100) As String
            Dim CSingleFenster(100) As Single
            Druck_4108(0).BauteilListSommerlicherWaermeschutz.Clear()
            For Raum_Zaehler = 1 To VB_Anzahl_Sommerlicher_Waermeschutz_Raum
                With VB_Sommerlicher_Waermeschutz.Raum(Raum_Zaehler)
                    ' Rooms without a Bezeichnung are skipped entirely, together with their
                    ' windows.
                    If .Bezeichnung <> "" Then
                        CStringRaum(0) = .Bezeichnung
                        CStringRaum(1) = .S_Erfuellt
                        CStringRaum(2) = .Kennwert_Bauart_Text
                        CStringRaum(3) = .Kennwert_Nachtlueftung_Text
                        CStringRaum(4) = .Kennwert_Sonnenschutzverglasung_Text
                        CSingleRaum(0) = .S_vorh
                        CSingleRaum(1) = .S_zul
                        CSingleRaum(2) = .Grundflaeche
                        CSingleRaum(3) = .Aussenwandflaeche
                        CSingleRaum(4) = .Boden_Deckenflaeche
                        CSingleRaum(5) = .Kennwert_Bauart_Wert
                        CSingleRaum(6) = .Kennwert_Nachtlueftung_Wert
                        CSingleRaum(7) = .Kennwert_Sonnenschutzverglasung_Wert
                        CSingleRaum(8) = .Kennwert_Neigung_Wert
                        CSingleRaum(9) = .Kennwert_Orientierung_Wert
                        CSingleRaum(10) = .Kennwert_Fensterflaechenanteil_Wert
                        CSingleRaum(11) = .Kennwert_passive_Kuehlung_Wert
                        CSingleRaum(12) = .Fensterflaeche_Gesamt
                        CSingleRaum(13) = .Fensterflaeche_Geneigt_Gesamt
                        CSingleRaum(14) = .Fensterflaeche_Nord_Gesamt
                        ' The EnEV value belongs to the whole project and is repeated in every
                        ' room row.
                        CSingleRaum(15) = VB_Sommerlicher_Waermeschutz.EnEV
                        Druck_4108(0).BauteilListSommerlicherWaermeschutz.Add(New Class_Druck_Sommerlicher_Waermeschutz(CStringRaum(0), CStringRaum(1), CStringRaum(2), CStringRaum(3), CStringRaum(4), CSingleRaum(0), CSingleRaum(1), CSingleRaum(2), CSingleRaum(3), CSingleRaum(4), CSingleRaum(5), CSingleRaum(6), CSingleRaum(7), CSingleRaum(8), CSingleRaum(9), CSingleRaum(10), CSingleRaum(11), CSingleRaum(12), CSingleRaum(13), CSingleRaum(14), CSingleRaum(15)))
                        ' Each room has five window slots, 0 to 4, and only slots marked Aktiv are
                        ' printed.
                        For Fenster_Zaehler = 0 To 4
                            With .Fenster(Fenster_Zaehler)
                                If .Aktiv Then
                                    ' The text buffers are cleared for every window so that an
                                    ' unmatched code below leaves an empty label. Without this,
                                    ' the label of the previous window would carry over.
                                    CStringFenster(0) = ""
                                    CStringFenster(1) = ""
                                    CStringFenster(2) = ""
                                    CStringFenster(3) = ""
                                    CStringFenster(0) = .Bezeichnung
                                    ' Direction codes -7 to 0 are mapped to localized labels
                                    ' through MySprache and the stored setting; any other code
                                    ' leaves the direction empty.
                                    Select Case .Himmelsrichtung
                                        Case -7
                                            CStringFenster(1) = MySprache(My.Settings.HR_Nord)
                                        Case -6
                                            CStringFenster(1) = MySprache(My.Settings.HR_West)
                                        Case -5
                                            CStringFenster(1) = MySprache(My.Settings.HR_Sued)
                                        Case -4
                                            CStringFenster(1) = MySprache(My.Settings.HR_Ost)
                                        Case -3
                                            CStringFenster(1) = MySprache(My.Settings.HR_Nord_West)
                                        Case -2
                                            CStringFenster(1) = MySprache(My.Settings.HR_Sued_West)
                                        Case -1
                                            CStringFenster(1) = MySprache(My.Settings.HR_Nord_Ost)
                                        Case 0
                                            CStringFenster(1) = MySprache(My.Settings.HR_Sued_Ost)
                                    End Select
                                    ' Sun protection codes 0 to 10 and 12 to 17 have labels. Code
                                    ' 11 and any other value leave the column blank.
                                    Select Case .Sonnenschutz
                                        Case 0
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0)
                                        Case 1
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1)
                                        Case 2
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2)
                                        Case 3
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3)
                                        Case 4
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_4)
                                        Case 5
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_5)
                                        Case 6
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_6)
                                        Case 7
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_7)
                                        Case 8
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_8)
                                        Case 9
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_9)
                                        Case 10
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_10)
                                        Case 12
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_12)
                                        Case 13
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_13)
                                        Case 14
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_14)
                                        Case 15
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_15)
                                        Case 16
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_16)
                                        Case 17
                                            CStringFenster(2) = MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_17)
                                    End Select
                                    ' Glazing codes 0, 1 and 2 use labels 7, 8 and 9; other codes
                                    ' leave the column blank.
                                    Select Case .Verglasung
                                        Case 0
                                            CStringFenster(3) = MySprache(My.Settings.Beschriftung_Verglasung_7)
                                        Case 1
                                            CStringFenster(3) = MySprache(My.Settings.Beschriftung_Verglasung_8)
                                        Case 2
                                            CStringFenster(3) = MySprache(My.Settings.Beschriftung_Verglasung_9)
                                    End Select
                                    CSingleFenster(0) = .Flaeche
                                    CSingleFenster(1) = .g_Wert
                                    CSingleFenster(2) = .Neigung
                                    ' The room row added above is the last entry in the list, so
                                    ' Count - 1 attaches the window to its own room.
                                    Dim Zaehler As Integer = Druck_4108(0).BauteilListSommerlicherWaermeschutz.Count
                                    Druck_4108(0).BauteilListSommerlicherWaermeschutz(Zaehler - 1).BauteilListSommerlicherWaermeschutz.Add(New Class_Druck_Sommerlicher_Waermeschutz_Fenster(CStringFenster(0), CStringFenster(1), CStringFenster(2), CStringFenster(3), CSingleFenster(0), CSingleFenster(1), CSingleFenster(2)))
                                End If
                            End With
                        Next Fenster_Zaehler
                    End If
                End With
            Next Raum_Zaehler
        Catch ex As Exception
            ' Rooms processed before the exception remain in the list, and the rest are missing.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the standards list. At most one energy law row comes first, chosen by the
    ''' Energiegesetz code, followed by a fixed list of standards in the same order every time.
    ''' </summary>
    Private Sub Liste_Normen_anmelden()
        Try
            Druck_4108(0).BauteilListNormen.Clear()
            ' Only codes 2, 3, 7, 9, 11 and 13 add a law row. Any other code adds none, and the
            ' list starts directly with the fixed standards.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 2
                    Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2013-10", "Energieeinsparverordnung 2014 (EnEV 2014)"))
                Case 3
                    Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2013-10", "Energieeinsparverordnung 2014 (Erhöhte Anforderung EnEV 2016)"))
                Case 7
                    Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2020-08", "Gebäudeenergiegesetz (GEG 2020)"))
                Case 9
                    Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2022-07", "Gebäudeenergiegesetz (GEG 2023)"))
                Case 11
                    Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2023-10", "Gebäudeenergiegesetz (GEG 2024)"))
                Case 13
                    Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2026-xx", "Gebäudeenergiegesetz (GModG 2026)"))
            End Select
            ' ChrW(160) is a non-breaking space, so the dash stays on the same line as the title
            ' that follows it when the report wraps the text.
            Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2003-06", "DIN V 4108-6 -" & ChrW(160) & "Wärmeschutz und Energie-Einsparung in Gebäuden"))
            Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2003-08", "DIN V 4701-10 -" & ChrW(160) & "Energetische Bewertung heiz- und raumlufttechnischer Anlagen"))
            Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2006-12", "DIN V 4701-10 A1 -" & ChrW(160) & "Energetische Bewertung heiz- und raumlufttechnischer Anlagen"))
            Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2004-02", "DIN V 4701-12 -" & ChrW(160) & "Energetische Bewertung heiz- und raumlufttechnischer Anlagen im Bestand"))
            Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-03", "DIN EN ISO 6946 -" & ChrW(160) & "Wärmedurchlasswiderstand und Wärmedurchgangskoeffizient."))
            Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2018-04", "DIN EN ISO 13789 -" & ChrW(160) & "Wärmetechnisches Verhalten von Gebäuden - Spezifischer Transmissionswärmeverlustkoeffizient."))
            Druck_4108(0).BauteilListNormen.Add(New Class_Druck_Normen("2013-02", "DIN 4108-2 - Mindestanforderungen an den Wärmeschutz"))
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)

        End Try
    End Sub
    ''' <summary>
    ''' While the report is being designed, the engine asks for variables for each new page, and
    ''' re-registering them here keeps every field available in the designer. During normal printing
    ''' this handler does nothing.
    ''' </summary>
    Private Sub ListLabel_AutoDefineNewPage(sender As Object, e As Reporting.AutoDefineNewPageEventArgs) Handles ListLabel_SE.AutoDefineNewPage
        If Design Then
            ListLabel_anmelden()
        End If
    End Sub
    ''' <summary>
    ''' Registers every variable group with the report component in a fixed order. They share one
    ''' Try block, so an exception in any group skips all the groups after it.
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
            ListLabel_Bauteile_anmelden()
            ListLabel_Strom_PV_anmelden()
            ListLabel_EEWarmG_anmelden()
            ListLabel_Anlagenuebersicht_anmelden()
            ' The same counter, starting at 0, is passed to the hot water, heating and ventilation
            ' groups in that order.
            Dim Zaehler_Anlage = 0
            ListLabel_Warmwasser_anmelden(Zaehler_Anlage)
            ListLabel_Heizung_anmelden(Zaehler_Anlage)
            ListLabel_Lueftung_anmelden(Zaehler_Anlage)
            ListLabel_Klima_anmelden()
            ListLabel_Sommerlicher_Waermeschutz_anmelden()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Registers the general header variables: program name with version number, manufacturer,
    ''' licence holder, office line, page count, issue date and layout style.
    ''' </summary>
    Private Sub ListLabel_Allgemeines_anmelden()
        Try
            With Me.ListLabel_SE
                .Variables.Add("Allgemein.Programmname", VB_Version.Programmname & " [" & VB_Version.Versionsnummer & "]")
                .Variables.Add("Allgemein.Herstellername", VB_Version.Herstellername)
                .Variables.Add("Allgemein.Lizenzname", VB_Version.Lizenzname)
                .Variables.Add("Allgemein.Buerozeile", VB_Konstante.Firmendaten.Buerozeile)
                .Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                ' The issue date is formatted as a short date in the current culture before it is
                ' handed to the report.
                .Variables.Add("Allgemein.Ausstellungsdatum", FormatDateTime(VB_Allgemein.Energieausweis.Ausstellungsdatum, DateFormat.ShortDate))

                ' The style value comes from the item data of the selected entry. Values 0 and 1
                ' are swapped, so item data 0 gives style 1, and all other values pass through
                ' unchanged.
                Select Case GetItemData(Auswahl_Style, Auswahl_Style.SelectedIndex)
                    Case 0
                        .Variables.Add("Allgemein.Style", 1)
                    Case 1
                        .Variables.Add("Allgemein.Style", 0)
                    Case Else
                        .Variables.Add("Allgemein.Style", GetItemData(Auswahl_Style, Auswahl_Style.SelectedIndex))
                End Select

                ' Lizenzname is added to the designer's read-only objects, so it cannot be edited
                ' in the designer.
                .DesignerWorkspace.ReadOnlyObjects.Add("Lizenzname")
            End With
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

End Class
