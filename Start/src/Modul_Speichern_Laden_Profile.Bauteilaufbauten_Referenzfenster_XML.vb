' Loads and saves constructions and reference windows as flat XML in which each value sits in its
' own element, named by a dash-separated key. On the save side, keys are emitted through
' XML_Schreiben, which encodes the value with ReplaceX. On the load side, the two *_XML_Laden
' methods stream the file and pair each text node with the name of the element opened last. That
' pair goes to a *_Lesen_Neu parser, which splits the key, decodes the value and dispatches on the
' two-letter type prefix to a setter that fills one field of VB_Bauteilaufbauten or
' VB_Referenzfenster at the caller's index. Field identity comes only from the numeric key
' segments, so the written key layout and the parsed one must stay in step.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Convert
Imports System.Diagnostics
Imports Infragistics.Win.UltraWinExplorerBar

Partial Module Modul_Speichern_Laden_Profile

#Region "Bauteilaufbauten"

    ''' <summary>
    ''' Reads every non-empty text value of the file into construction slot Nummer; the record
    ''' number inside the element names is parsed but never used for placement, so data saved from
    ''' slot 3 lands in whatever slot the caller passes.
    ''' </summary>
    Public Sub Bauteilaufbauten_XML_Laden(ByVal Datei As String, ByVal Nummer As Single)

        Dim xr As System.Xml.XmlReader = Nothing
        ' Holds the name of the most recently opened element; each text node is filed under this
        ' key, which matches the one-element-per-value layout XML_Schreiben produces.
        Dim SchluesselZeiger As String = ""
        Dim WertZeiger As String = ""


        Try

            ' A missing file only shows a warning and leaves every slot as it was.
            If System.IO.File.Exists(Datei) Then

                ' With XmlResolver set to Nothing, DTDs or external entities named in the file are
                ' not fetched while reading.
                xr = New XmlTextReader(Datei) With {.XmlResolver = Nothing}

                While xr.Read

                    ' Read does not return attributes such as Nr on the wrapper element as nodes,
                    ' and whitespace between elements arrives as Whitespace nodes, so only element
                    ' names and real text reach this Select.
                    Select Case xr.NodeType
                        Case XmlNodeType.Element
                            If xr.Name <> "" Then
                                SchluesselZeiger = xr.Name
                            End If

                        Case XmlNodeType.Text
                            ' An empty element yields no non-empty text, so a blank value in the
                            ' file leaves the target field at whatever it held before loading.
                            If xr.Value <> "" Then
                                WertZeiger = xr.Value
                                Datensatz_Bauteilaufbauten_Lesen_Neu(SchluesselZeiger, WertZeiger, Nummer)
                            End If
                    End Select

                End While

                xr.Close()
                xr = Nothing
            Else
                MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            ' Any failure lands here, including a key segment that does not convert to a number in
            ' the parser; the reader is closed and the load stops, but fields already assigned
            ' keep their new values.
            If xr IsNot Nothing Then xr.Close()

            MsgBox(ex.Message & "-" & ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Splits a key of the form Type-Record-SubType-Layer-Field-suffix from the right; for
    ''' "RB-3-S2-04-07-x" dropping "x" leaves "RB-3-S2-04-07", giving field 7, layer 4, subtype
    ''' "S2", record 3 and type "RB", and only type "RB" is forwarded, with the caller's Nummer as
    ''' target index.
    ''' </summary>
    Public Sub Datensatz_Bauteilaufbauten_Lesen_Neu(ByVal Schluessel As String, ByVal Wert As String, ByVal Nummer As Single)
        '****************************************************************************
        Dim Pruefen As Single
        Dim eTemp As String
        Dim LaufendeNummerString, UnterTypString, SchichtNummerString, BauteilNummerString, TypString As String
        Dim LaufendeNummer As Single
        Dim SchichtNummer, BauteilNummer As Single
        '****************************************************************************

        eTemp = Schluessel

        ' The first cut discards the trailing suffix after the last dash; if the key has no dash
        ' at all, the whole key is kept and the following Mid returns it unchanged.
        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = Schluessel
        End If

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        LaufendeNummerString = Mid(eTemp, Pruefen + 1)
        ' Converting a non-numeric segment to Single throws, which ends the whole load in the
        ' caller's Catch.
        LaufendeNummer = CType(LaufendeNummerString, Single)

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        SchichtNummerString = Mid(eTemp, Pruefen + 1)
        SchichtNummer = CType(SchichtNummerString, Single)

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        UnterTypString = Mid(eTemp, Pruefen + 1)

        ' The subtype is read before this cut is tested; if there was no dash left, the remainder
        ' is both the subtype and the record segment read next.
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If


        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        BauteilNummerString = Mid(eTemp, Pruefen + 1)
        BauteilNummer = CType(BauteilNummerString, Single)

        ' Only the first two characters are compared, so a longer prefix before the record number
        ' still dispatches by those two letters.
        TypString = Left(eTemp, 2)

        '''''''''''''''

        Wert = ReplaceX(Wert, False)

        ' Wert has already been decoded by ReplaceX above; keys of any other type are ignored, so
        ' a file that mixes record kinds loads only its RB entries here.
        Select Case TypString

            Case "RB"
                Datensatz_Lesen_Bauteilaufbauten(Wert, LaufendeNummer, SchichtNummer, UnterTypString, Nummer)
            Case Else

        End Select


    End Sub

    ''' <summary>
    ''' Writes one value into VB_Bauteilaufbauten(BauteilNr): subtype "00" holds the construction's
    ''' own fields by field number, while S1 to S4 become positions 1 to 4 for the layer reader,
    ''' which also gets the layer number; field numbers or subtypes without a case are ignored
    ''' silently.
    ''' </summary>
    Private Sub Datensatz_Lesen_Bauteilaufbauten(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        Dim Position As Single
        With VB_Bauteilaufbauten(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            ' CType from String to Boolean accepts the "True"/"False" text that
                            ' CType(Boolean, String) writes, as well as numeric text where zero
                            ' means False.
                            .Aktiv = CType(Wert, Boolean)
                        Case 3
                            .UWert = CType(Wert, Single)
                        Case 4
                            .Typ = CType(Wert, Single)
                        Case 5
                            .RSIWert = CType(Wert, Single)
                        Case 6
                            .RSEWert = CType(Wert, Single)
                        Case 7
                            ' Field numbers 7 to 9 fill Prozent indices 2 to 4; index 1 is never
                            ' set from the file.
                            .Prozent(2) = CType(Wert, Single)
                        Case 8
                            .Prozent(3) = CType(Wert, Single)
                        Case 9
                            .Prozent(4) = CType(Wert, Single)
                        Case 10
                            .Bemerkung = Wert
                        Case 11
                            .Klima.Dunst_Temp_Innen = CType(Wert, Single)
                        Case 12
                            .Klima.Dunst_Temp_Aussen = CType(Wert, Single)
                        Case 13
                            .Klima.Dunst_Feucht_Innen = CType(Wert, Single)
                        Case 14
                            .Klima.Dunst_Feucht_Aussen = CType(Wert, Single)
                        Case 15
                            .Klima.Dunst_Dauer = CType(Wert, Single)
                        Case 16
                            .Klima.Tau_Temp_Innen = CType(Wert, Single)
                        Case 17
                            .Klima.Tau_Temp_Aussen = CType(Wert, Single)
                        Case 18
                            .Klima.Tau_Feucht_Innen = CType(Wert, Single)
                        Case 19
                            .Klima.Tau_Feucht_Aussen = CType(Wert, Single)
                        Case 20
                            .Klima.Tau_Dauer = CType(Wert, Single)
                        Case 21
                            .Check_ohne_Glaserdiagram = CType(Wert, Boolean)
                        Case 22
                            .UWert_Zuschlag = CType(Wert, Single)
                        Case 23
                            .DIN_Norm_4108_3 = CType(Wert, Single)
                        Case 24
                            .Klima.Tau_Wasserdampfteildruck_Innen = CType(Wert, Single)
                        Case 25
                            .Klima.Tau_Wasserdampfteildruck_Aussen = CType(Wert, Single)
                        Case 26
                            .Klima.Dunst_Wasserdampfteildruck_Innen = CType(Wert, Single)
                        Case 27
                            .Klima.Dunst_Wasserdampfteildruck_Aussen = CType(Wert, Single)
                        Case 28
                            .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Wand = CType(Wert, Single)
                        Case 29
                            .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Dach = CType(Wert, Single)
                        Case 30
                            ' Fields 30 to 45 fill Klima_2010 in a different order from the Klima
                            ' block (Tau values before Dunst values), so these numbers cannot be
                            ' derived from fields 11 to 29.
                            .Klima_2010.Tau_Temp_Innen = CType(Wert, Single)
                        Case 31
                            .Klima_2010.Tau_Temp_Aussen = CType(Wert, Single)
                        Case 32
                            .Klima_2010.Tau_Feucht_Innen = CType(Wert, Single)
                        Case 33
                            .Klima_2010.Tau_Feucht_Aussen = CType(Wert, Single)
                        Case 34
                            .Klima_2010.Tau_Wasserdampfteildruck_Innen = CType(Wert, Single)
                        Case 35
                            .Klima_2010.Tau_Wasserdampfteildruck_Aussen = CType(Wert, Single)
                        Case 36
                            .Klima_2010.Tau_Dauer = CType(Wert, Single)
                        Case 37
                            .Klima_2010.Dunst_Temp_Innen = CType(Wert, Single)
                        Case 38
                            .Klima_2010.Dunst_Temp_Aussen = CType(Wert, Single)
                        Case 39
                            .Klima_2010.Dunst_Feucht_Innen = CType(Wert, Single)
                        Case 40
                            .Klima_2010.Dunst_Feucht_Aussen = CType(Wert, Single)
                        Case 41
                            .Klima_2010.Dunst_Wasserdampfteildruck_Innen = CType(Wert, Single)
                        Case 42
                            .Klima_2010.Dunst_Wasserdampfteildruck_Aussen = CType(Wert, Single)
                        Case 43
                            .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Wand = CType(Wert, Single)
                        Case 44
                            .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach = CType(Wert, Single)
                        Case 45
                            .Klima_2010.Dunst_Dauer = CType(Wert, Single)

                    End Select
                ' The layer subtypes differ only in Position; the layer number and field number
                ' from the key are passed through unchanged.
                Case "S1"
                    Position = 1
                    Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau(Wert, BauteilNr, LaufendeNr, Position, SchichtNr)
                Case "S2"
                    Position = 2
                    Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau(Wert, BauteilNr, LaufendeNr, Position, SchichtNr)
                Case "S3"
                    Position = 3
                    Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau(Wert, BauteilNr, LaufendeNr, Position, SchichtNr)
                Case "S4"
                    Position = 4
                    Datensatz_Lesen_Bauteilaufbauten_Schichtaufbau(Wert, BauteilNr, LaufendeNr, Position, SchichtNr)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Writes one construction for an .RBT file or the copy buffer, in the keys that
    ''' Bauteilaufbauten_XML_Laden reads back.
    ''' </summary>
    Public Sub Bauteilaufbauten_XML_Speichern(ByVal Nr As Single, ByVal Xw As System.Xml.XmlTextWriter)
        ' Passing XML_Schreiben as the callback ties whatever is written through it to the
        ' ReplaceX encoding that the loader reverses.
        Bauteilaufbau_Schreiben(Nr, Xw, AddressOf XML_Schreiben)
    End Sub

    ''' <summary>
    ''' Writes one reference window as a Referenzfenster element carrying Nr, with one child per
    ''' field keyed "RF-Nr-00-00-FF-x"; a window with an empty Bezeichnung writes nothing at all.
    ''' </summary>
    Public Sub Referenzfenster_XML_Speichern(ByVal Nr As Single, ByVal Xw As System.Xml.XmlTextWriter)

        With VB_Referenzfenster(Nr)

            If .Bezeichnung <> "" Then
                Xw.WriteStartElement("Referenzfenster")
                Xw.WriteAttributeString("Nr", CType(Nr, String))

                ' Field 00 stores the number itself; the loader has no case 0, so this value is
                ' read and discarded, and the slot still comes from the caller's Nummer.
                XML_Schreiben(Xw, "RF-" & CStr(Nr) & "-00-00-00-x", CType(Nr, String))
                XML_Schreiben(Xw, "RF-" & CStr(Nr) & "-00-00-01-x", .Bezeichnung)
                XML_Schreiben(Xw, "RF-" & CStr(Nr) & "-00-00-02-x", CType(.Aktiv, String))
                XML_Schreiben(Xw, "RF-" & CStr(Nr) & "-00-00-03-x", CType(.UWert, String))
                XML_Schreiben(Xw, "RF-" & CStr(Nr) & "-00-00-04-x", CType(.GWert, String))
                XML_Schreiben(Xw, "RF-" & CStr(Nr) & "-00-00-05-x", CType(.TD65, String))
                ' Field numbers 6 to 9 are not written; 10 matches the Bemerkung case in
                ' Datensatz_Lesen_Referenzfenster.
                XML_Schreiben(Xw, "RF-" & CStr(Nr) & "-00-00-10-x", .Bemerkung)

                Xw.WriteEndElement()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Same streaming loop as Bauteilaufbauten_XML_Laden, but feeding the RF parser, which writes
    ''' into VB_Referenzfenster(Nummer).
    ''' </summary>
    Public Sub Referenzfenster_XML_Laden(ByVal Datei As String, ByVal Nummer As Single)

        Dim xr As System.Xml.XmlReader = Nothing
        Dim SchluesselZeiger As String = ""
        Dim WertZeiger As String = ""


        Try

            If System.IO.File.Exists(Datei) Then

                xr = New XmlTextReader(Datei) With {.XmlResolver = Nothing}

                While xr.Read

                    Select Case xr.NodeType
                        Case XmlNodeType.Element
                            If xr.Name <> "" Then
                                SchluesselZeiger = xr.Name
                            End If

                        Case XmlNodeType.Text
                            If xr.Value <> "" Then
                                WertZeiger = xr.Value
                                Datensatz_Referenzfenster_Lesen_Neu(SchluesselZeiger, WertZeiger, Nummer)
                            End If
                    End Select

                End While

                xr.Close()
                xr = Nothing
            Else
                MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            If xr IsNot Nothing Then xr.Close()

            MsgBox(ex.Message & "-" & ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Same right-to-left split as the RB parser; for "RF-2-00-00-03-x" the field is 3, layer 0,
    ''' subtype "00" and type "RF", and only "RF" keys are forwarded.
    ''' </summary>
    Public Sub Datensatz_Referenzfenster_Lesen_Neu(ByVal Schluessel As String, ByVal Wert As String, ByVal Nummer As Single)
        '****************************************************************************
        Dim Pruefen As Single
        Dim eTemp As String
        Dim LaufendeNummerString, UnterTypString, SchichtNummerString, BauteilNummerString, TypString As String
        Dim LaufendeNummer As Single
        Dim SchichtNummer, BauteilNummer As Single
        '****************************************************************************

        eTemp = Schluessel

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = Schluessel
        End If

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        LaufendeNummerString = Mid(eTemp, Pruefen + 1)
        LaufendeNummer = CType(LaufendeNummerString, Single)

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        SchichtNummerString = Mid(eTemp, Pruefen + 1)
        SchichtNummer = CType(SchichtNummerString, Single)

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        UnterTypString = Mid(eTemp, Pruefen + 1)

        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If


        Pruefen = InStrRev(eTemp, "-", , CompareMethod.Binary)
        BauteilNummerString = Mid(eTemp, Pruefen + 1)
        BauteilNummer = CType(BauteilNummerString, Single)

        TypString = Left(eTemp, 2)

        '''''''''''''''

        Wert = ReplaceX(Wert, False)

        Select Case TypString

            Case "RF"
                Datensatz_Lesen_Referenzfenster(Wert, LaufendeNummer, SchichtNummer, UnterTypString, Nummer)
            Case Else

        End Select


    End Sub

    ''' <summary>
    ''' Only subtype "00" with fields 1 to 5 and 10 is applied; the layer number is accepted but not
    ''' used.
    ''' </summary>
    Private Sub Datensatz_Lesen_Referenzfenster(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        With VB_Referenzfenster(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            .Aktiv = CType(Wert, Boolean)
                        Case 3
                            .UWert = CType(Wert, Single)
                        Case 4
                            .GWert = CType(Wert, Single)
                        Case 5
                            .TD65 = CType(Wert, Single)
                        Case 10
                            .Bemerkung = Wert
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Each value becomes its own element named by the key, so the key must be a valid XML name,
    ''' which the dash-and-digit keys starting with letters are.
    ''' </summary>
    Public Sub XML_Schreiben(ByVal XML As System.Xml.XmlWriter, ByVal name As String, ByVal Wert As String)
        XML.WriteStartElement(name)
        XML.WriteString(ReplaceX(Wert, True))
        XML.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Richtung True encodes for saving (&lt; to ', &gt; to ´), and False decodes on load; decoding
    ''' maps every ' and ´, so "a&lt;b" is saved as "a'b" and read back as "a&lt;b", while "it's" is
    ''' saved unchanged and read back as "it&lt;s".
    ''' </summary>
    Public Function ReplaceX(ByVal Wert As String, ByVal Richtung As Boolean)
        Select Case Richtung
            Case False
                Wert = Replace(Wert, "'", "<")
                Wert = Replace(Wert, "´", ">")
            Case True
                Wert = Replace(Wert, "<", "'")
                Wert = Replace(Wert, ">", "´")
        End Select

        Return Wert

    End Function

#End Region

End Module
