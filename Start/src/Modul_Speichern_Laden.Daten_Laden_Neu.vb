' Loads a saved project from an XML file into the program's internal data by streaming the file
' node by node. Each element's text is paired with the name of the element most recently opened.
' That pair goes to Datensatz_Lesen_Neu, which splits the element name into a two-letter record
' group and numeric indices. It then hands the value to the reader routine for that group. One
' reserved key holds a file identifier, which is checked against VB_Version.Kennung, and a
' mismatch stops the load.
Option Strict Off
Option Explicit On
Imports System.Xml

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Leaves the result at its default False on every early exit: missing file, identifier
    ''' mismatch or any exception. Only the statement after the read loop sets True.
    ''' </summary>
    Public Function Daten_Laden_Neu(ByVal Datei As String) As Boolean
        'Diese Prozedur lädt die komplette xml-datei in das intern für das programm verwendete Arrays
        ' It returns True only when the file was read to its end.

        Dim XML_Bezeichnung As String = ""
        Dim XML_Wert As String = ""
        ' Declared outside the Try so the Catch block can still close the reader if reading fails
        ' partway.
        Dim reader_XML As XmlTextReader = Nothing

        Try

            If System.IO.File.Exists(Datei) = True Then


                reader_XML = New XmlTextReader(Datei)
                ' With no resolver, the reader does not fetch DTDs or external entities referenced
                ' by the file.
                reader_XML.XmlResolver = Nothing
                With reader_XML
                    ' Each Read advances one node. Start tags and text arrive as separate nodes,
                    ' so the name has to be carried from one iteration to the next.
                    Do While .Read
                        Select Case .NodeType
                            Case XmlNodeType.Element 'Die NodeTypeEigenschaft des Elements

                                If .Name <> "" Then
                                    ' This name stays set until the next start tag, so any later
                                    ' text node is attributed to it.
                                    XML_Bezeichnung = .Name 'Name des Knotens speichern
                                End If

                            Case XmlNodeType.Text   'weiter lesen - NodeType ist jetzt Text - Elementinhalt 
                                If .Value <> "" Then
                                    XML_Wert = .Value 'Daten in Variable speichern
                                    ' The reserved identifier key is compared, not stored. Records
                                    ' read before it have already been applied when a mismatch
                                    ' aborts the load.
                                    If XML_Bezeichnung = "VS-00-00-00-01-x" Then
                                        If XML_Wert <> VB_Version.Kennung Then
                                            ' The OK/Cancel answer is not evaluated. Either button
                                            ' ends the load with False.
                                            MsgBox(MySprache(My.Settings.Meldung_Dateikennung_falsch), MsgBoxStyle.OkCancel, MySprache(My.Settings.Meldung_Achtung))
                                            .Close()
                                            Exit Function
                                        End If
                                    Else
                                        ' Any exception thrown by the parsing or the handlers
                                        ' reaches the Catch below and ends the whole load.
                                        Datensatz_Lesen_Neu(XML_Bezeichnung, XML_Wert)
                                    End If
                                End If

                        End Select
                    Loop
                    .Close()
                End With
                Daten_Laden_Neu = True
            Else
                ' The function returns False here, but execution still continues to the remark
                ' check below.
                MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If


            ' Runs after a completed load and also when the file was missing. It does not run
            ' after an identifier mismatch or an exception.
            If VB_Allgemein.Projektadressen.Objekt_Bemerkung_Start = True Then
                MsgBox(VB_Allgemein.Projektadressen.Objekt_Bemerkung, MsgBoxStyle.OkOnly, "Bemerkung")
            End If

        Catch ex As Exception
            If reader_XML IsNot Nothing Then reader_XML.Close()
            ' Shows the message and stack trace. The function then returns False.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Function


    ''' <summary>
    ''' Splits a key of the form prefix-Unternr-Dritternr-DimSatz1-DimSatz2-last by peeling segments
    ''' off from the right. It then dispatches the value by the two-letter prefix. Example:
    ''' "HZ-05-A-1-3-z" gives DimSatz2 3, DimSatz1 1, Dritternr "A", Unternr 5 and Hauptnr "HZ".
    ''' </summary>
    Public Sub Datensatz_Lesen_Neu(ByVal Schluessel As String, ByVal Wert As String)
        ' ist bei der Version 1.30 neu hinzugekommen


        Dim VB_Hauptnr As String
        Dim VB_Unternr As Single
        Dim VB_Dritternr As String
        Dim VB_DimSatz1 As Single
        Dim VB_DimSatz2 As Single
        ' InStrRev returns 0 when there is no dash, and then Mid(..., 1) yields the whole string,
        ' so each step still produces a segment.
        Dim Pos As Single

        ' zuerst Hilfsfeld mit dem Schluessel
        Dim Hilf As String = Schluessel
        Dim Hilf_1 As String
        Dim Hilf_2 As String
        Dim Hilf_3 As String
        Dim Hilf_4 As String
        Dim Hilf_5 As String
        Dim Hilf_6 As String

        ' Drops the final segment; its content is never used.
        Pos = InStrRev(Hilf, "-")
        If Pos <> 0 Then
            Hilf_1 = Left(Hilf, CInt(Pos - 1))
        Else
            Hilf_1 = Hilf
        End If

        Pos = InStrRev(Hilf_1, "-")
        Hilf_2 = Mid(Hilf_1, CInt(Pos + 1))
        ' CSng throws on a non-numeric segment. That exception is caught by the caller and ends
        ' the whole load.
        VB_DimSatz2 = CSng(Hilf_2)
        Pos = InStrRev(Hilf_1, "-")
        If Pos <> 0 Then
            Hilf_2 = Left(Hilf_1, CInt(Pos - 1))
        Else
            Hilf_2 = Hilf_1
        End If

        Pos = InStrRev(Hilf_2, "-")
        Hilf_3 = Mid(Hilf_2, CInt(Pos + 1))
        VB_DimSatz1 = CSng(Hilf_3)
        Pos = InStrRev(Hilf_2, "-")
        If Pos <> 0 Then
            Hilf_3 = Left(Hilf_2, CInt(Pos - 1))
        Else
            Hilf_3 = Hilf_2
        End If

        Pos = InStrRev(Hilf_3, "-")
        Hilf_4 = Mid(Hilf_3, CInt(Pos + 1))
        ' The third segment stays a string, so it may be non-numeric, unlike the other indices.
        VB_Dritternr = Hilf_4
        If Pos <> 0 Then
            Hilf_4 = Left(Hilf_3, CInt(Pos - 1))
        Else
            Hilf_4 = Hilf_3
        End If

        Pos = InStrRev(Hilf_4, "-")
        Hilf_5 = Mid(Hilf_4, CInt(Pos + 1))
        VB_Unternr = CSng(Hilf_5)

        ' Only the first two characters are taken, which becomes the record group compared below.
        Hilf_6 = Left(Hilf_4, 2)
        VB_Hauptnr = Hilf_6

        ' The value passes through ReplaceX once here, so every handler receives the converted
        ' text.
        Wert = ReplaceX(Wert, False)

        ' Handlers receive the indices in reverse key order: DimSatz2, DimSatz1, Dritternr, then
        ' Unternr. A prefix with no matching case is silently skipped.
        Select Case VB_Hauptnr
            Case "NP"
                ' NP records with Unternr 43 or below are not loaded. For example, "NP-43-..." is
                ' skipped and "NP-44-..." is read.
                If VB_Unternr > 43 Then
                    Datensatz_Lesen_Nutzungsprofil(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
                End If
            Case "AG"
                Datensatz_Lesen_Allgemein(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "RB"
                Datensatz_Lesen_Bauteilaufbauten(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "RF"
                Datensatz_Lesen_Referenzfenster(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "ZO"
                Datensatz_Lesen_Zonen(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "EZ"
                Datensatz_Lesen_Ein_Zonen_Modell(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)

                ' Parameter Bauteilfläche
            Case "AN"
                Datensatz_Lesen_Anbau(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "WB"
                Datensatz_Lesen_WB_18599(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "WA"
                Datensatz_Lesen_BT_Wand(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "SO"
                Datensatz_Lesen_BT_Sohle(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "DE"
                Datensatz_Lesen_BT_Decke(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "DA"
                Datensatz_Lesen_BT_Dach(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "KG"
                Datensatz_Lesen_BT_Keller(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "AB"
                Datensatz_Lesen_BT_Abseite(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "OE"
                Datensatz_Lesen_BT_Fenster(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "DF"
                Datensatz_Lesen_BT_Dachfenster(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "RA"
                Datensatz_Lesen_BT_Raum(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "WG"
                Datensatz_Lesen_BT_Wintergarten(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "WD"
                Datensatz_Lesen_BT_TWD(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "BE"
                Datensatz_Lesen_Beleuchtung(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "LA"
                Datensatz_Lesen_Luftaufbereitung(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "WL"
                Datensatz_Lesen_Wohnungslueftung(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "WW"
                Datensatz_Lesen_Warmwasser(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "HZ"
                Datensatz_Lesen_Heizung(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)

            Case "KL"
                Datensatz_Lesen_Klima(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)

            Case "W2"
                Datensatz_Lesen_Warmwasser_4701(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "H2"
                Datensatz_Lesen_Heizung_4701(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "L2"
                Datensatz_Lesen_Lueftung_4701(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "K2"
                Datensatz_Lesen_klima_4701(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)

            Case "SW"
                Datensatz_Lesen_Sommerlicher_Waermeschutz(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "PE"
                Datensatz_Lesen_Konstanten_PE_Faktoren(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "VG"
                Datensatz_Lesen_Konstanten_Verglasung(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "RM"
                Datensatz_Lesen_Konstanten_Rahmen(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "AH"
                Datensatz_Lesen_Konstanten_Abstandshalter(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "SI"
                Datensatz_Lesen_Konstanten_Klima(Wert, VB_DimSatz2, VB_DimSatz1, VB_Dritternr, VB_Unternr)
            Case "EG"

        End Select

    End Sub


End Module
