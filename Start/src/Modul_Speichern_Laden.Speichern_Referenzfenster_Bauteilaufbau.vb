' Writes reference windows and building constructions to XML as one element per named record,
' carrying an Nr attribute, with each field stored under a key built from the record number and
' the field's position. Reference windows are written directly. Constructions go through
' Bauteilaufbau_Schreiben, which Daten_Speichern_Bauteilaufbauten feeds with this module's
' XML_Schreiben. Records with an empty Bezeichnung produce no element at all.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Xml
Imports DLL_Structure.Class_Structure
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinStatusBar

Partial Module Modul_Speichern_Laden
    ''' <summary>
    ''' Keys follow "RF-Nr-00-00-NN-x", so the U-value of window 3 is stored under
    ''' "RF-3-00-00-03-x". Bemerkung jumps to field 10, leaving 06 to 09 unused.
    ''' </summary>
    Public Sub Daten_Speichern_Referenzfenster(ByVal Nr As Single, ByVal Xw As XmlTextWriter)
        With VB_Referenzfenster(Nr)
            If Not .Bezeichnung = "" Then
                xw.WriteStartElement("Referenzfenster") : xw.WriteAttributeString("Nr", Nr)
                ' Nr is stored again as field 00, besides the attribute.
                XML_Schreiben(xw, "RF-" & Nr & "-00-00-00-x", Nr)
                XML_Schreiben(xw, "RF-" & Nr & "-00-00-01-x", .Bezeichnung)
                XML_Schreiben(xw, "RF-" & Nr & "-00-00-02-x", .Aktiv)
                XML_Schreiben(xw, "RF-" & Nr & "-00-00-03-x", .UWert)
                XML_Schreiben(xw, "RF-" & Nr & "-00-00-04-x", .GWert)
                XML_Schreiben(xw, "RF-" & Nr & "-00-00-05-x", .TD65)
                XML_Schreiben(xw, "RF-" & Nr & "-00-00-10-x", .Bemerkung)
                xw.WriteEndElement()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes construction Nr under the RB keys that Datensatz_Lesen_Bauteilaufbauten reads back:
    ''' fields 1 to 45 under 00, and the eight layer values of every layer under S1 to S4. A
    ''' construction without a name is not written. Schreiben is the XML_Schreiben of the calling
    ''' module, so each file keeps its own character replacement.
    ''' </summary>
    Public Sub Bauteilaufbau_Schreiben(ByVal Nr As Single, ByVal Xw As XmlWriter, ByVal Schreiben As Action(Of XmlWriter, String, String))
        With VB_Bauteilaufbauten(Nr)
            If .Bezeichnung = "" Then Exit Sub
            Xw.WriteStartElement("Bauteilaufbau") : Xw.WriteAttributeString("Nr", Nr)
            ' The array order fixes the field numbers. Index 0 (Bezeichnung) becomes field 1,
            ' Bemerkung at index 9 becomes field 10, and Klima_2010.Dunst_Dauer at index 44
            ' becomes field 45. Inserting or reordering an entry shifts the keys of every later
            ' field, so the reading side must change with it.
            Dim Felder() As Object = {
                .Bezeichnung, .Aktiv, .UWert, .Typ, .RSIWert, .RSEWert, .Prozent(2), .Prozent(3), .Prozent(4), .Bemerkung,
                .Klima.Dunst_Temp_Innen, .Klima.Dunst_Temp_Aussen, .Klima.Dunst_Feucht_Innen, .Klima.Dunst_Feucht_Aussen, .Klima.Dunst_Dauer,
                .Klima.Tau_Temp_Innen, .Klima.Tau_Temp_Aussen, .Klima.Tau_Feucht_Innen, .Klima.Tau_Feucht_Aussen, .Klima.Tau_Dauer,
                .Check_ohne_Glaserdiagram, .UWert_Zuschlag, .DIN_Norm_4108_3,
                .Klima.Tau_Wasserdampfteildruck_Innen, .Klima.Tau_Wasserdampfteildruck_Aussen, .Klima.Dunst_Wasserdampfteildruck_Innen,
                .Klima.Dunst_Wasserdampfteildruck_Aussen, .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Wand, .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Dach,
                .Klima_2010.Tau_Temp_Innen, .Klima_2010.Tau_Temp_Aussen, .Klima_2010.Tau_Feucht_Innen, .Klima_2010.Tau_Feucht_Aussen,
                .Klima_2010.Tau_Wasserdampfteildruck_Innen, .Klima_2010.Tau_Wasserdampfteildruck_Aussen, .Klima_2010.Tau_Dauer,
                .Klima_2010.Dunst_Temp_Innen, .Klima_2010.Dunst_Temp_Aussen, .Klima_2010.Dunst_Feucht_Innen, .Klima_2010.Dunst_Feucht_Aussen,
                .Klima_2010.Dunst_Wasserdampfteildruck_Innen, .Klima_2010.Dunst_Wasserdampfteildruck_Aussen,
                .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Wand, .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach, .Klima_2010.Dunst_Dauer}
            For i As Integer = 0 To Felder.Length - 1
                ' Field numbers are not zero-padded here, unlike the RF keys. The seventh field of
                ' construction 2 gets the key "RB-2-00-00-7-x".
                Schreiben(Xw, "RB-" & Nr & "-00-00-" & (i + 1) & "-x", CStr(Felder(i)))
            Next
            ' All 4 areas times 15 layers times 8 values, 480 entries in all, are written even for
            ' empty layers, so the key set is the same for every construction. Lambda of layer 11
            ' in area 2 goes under "RB-Nr-S2-11-3-x".
            For Bereich As Integer = 1 To 4
                For Schicht As Integer = 1 To 15
                    With .Schichtaufbau(Bereich, Schicht)
                        Dim Werte() As Object = {.Material, .Dichte, .Lambda, .CWirk, .Dicke, .Muster, .MueMin, .MueMax}
                        For i As Integer = 0 To Werte.Length - 1
                            Schreiben(Xw, "RB-" & Nr & "-S" & Bereich & "-" & Schicht & "-" & (i + 1) & "-x", CStr(Werte(i)))
                        Next
                    End With
                Next
            Next
            ' This closes the element opened at the start. The Exit Sub for unnamed constructions
            ' runs before any element is opened, so the writer stays balanced.
            Xw.WriteEndElement()
        End With
    End Sub

    Private Sub Daten_Speichern_Bauteilaufbauten(ByVal Nr As Single, ByVal Xw As XmlTextWriter)
        ' The module's own XML_Schreiben is passed as the writer, so the shared routine uses this
        ' file's key writing.
        Bauteilaufbau_Schreiben(Nr, Xw, AddressOf XML_Schreiben)
    End Sub
End Module
