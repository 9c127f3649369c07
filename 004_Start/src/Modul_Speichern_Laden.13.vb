Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Xml
Imports DLL_Structure.Class_Structure
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinStatusBar

Partial Module Modul_Speichern_Laden
    Public Sub Daten_Speichern_Referenzfenster(ByVal Nr As Single, ByVal Xw As XmlTextWriter)
        With VB_Referenzfenster(Nr)
            ' Records with an empty name write nothing at all, not even the Referenzfenster
            ' element.
            If Not .Bezeichnung = "" Then
                xw.WriteStartElement("Referenzfenster") : xw.WriteAttributeString("Nr", Nr)
                ' Each key embeds Nr, e.g. Nr 3 gives "RF-3-00-00-01-x", so renaming a key changes
                ' the saved file format.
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
End Module
