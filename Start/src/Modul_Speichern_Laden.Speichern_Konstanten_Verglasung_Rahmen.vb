' Writes one glazing, frame or spacer constant from the VB_Konstante tables as an XML element on
' an already open XmlTextWriter. Each routine looks up the entry at index WertZZ and skips it if
' its Name is empty. Otherwise it opens an element with an Nr attribute and writes each value
' through XML_Schreiben under a key built from a type prefix, the index and a running field
' number. It then closes its own element, so the writer ends where it started.
Imports System.Xml
Imports System.Xml.Schema
Imports System.Windows.Forms
Imports DLL_Structure.Class_Structure
Imports DLL_Structure.Class_Boden
Imports DLL_Structure.Class_Wand
Imports DLL_Structure.Class_Dach
Imports DLL_Structure.Class_Sprossen
Imports System.Reflection

Partial Module Modul_Speichern_Laden

  ''' <summary>
  '''  Speichern der Konstanten Daten 
  ''' </summary>
  Private Sub Daten_Speichern_Konstanten_Verglasung(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)

    ' The prefix starts every key, so with WertZZ = 3 the U value is written under
    ' "VG-3-00-00-02-x".
    Dim s As String = "VG"

    ' WertZZ is a Single used as the array index, so it is implicitly converted to an integer
    ' index.
    With VB_Konstante.Verglasung(WertZZ)
      ' Nur wenn Bezeichnung gefüllt ist wird diese aufgezeichnet
      If .Name <> "" Then
        Xw.WriteStartElement("Verglasung")
        ' The index appears as the Nr attribute and again as the value of field 00 below.
        Xw.WriteAttributeString("Nr", WertZZ)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-00-x", WertZZ)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-01-x", .Name)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-02-x", .UWert)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-03-x", .GWert)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-04-x", .Teta_D65)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-05-x", .Teta_e)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-06-x", .GWert_tot(1))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-07-x", .GWert_tot(2))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-08-x", .GWert_tot(3))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-09-x", .GWert_tot(4))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-10-x", .GWert_tot(5))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-11-x", .GWert_tot(6))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-12-x", .GWert_tot(7))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-13-x", .GWert_tot(8))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-14-x", .GWert_tot(9))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-15-x", .GWert_tot(10))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-16-x", .GWert_tot(11))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-17-x", .GWert_tot(12))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-18-x", .GWert_tot(13))
        ' Key numbers are positional, not GWert_tot indices: field 19 holds
        ' Sonnenschutzverglasung, so from here on key n holds GWert_tot(n - 6), for example key 20
        ' holds GWert_tot(14).
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-19-x", .Sonnenschutzverglasung)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-20-x", .GWert_tot(14))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-21-x", .GWert_tot(15))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-22-x", .GWert_tot(16))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-23-x", .GWert_tot(17))
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-24-x", .Glastyp)
        ' Closes the Verglasung element opened above and must stay paired with it.
        Xw.WriteEndElement()
      End If
    End With

  End Sub

  ''' <summary>
  '''  Speichern der Konstanten Daten 
  ''' </summary>
  Private Sub Daten_Speichern_Konstanten_Rahmen(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)

    Dim s As String = "RM"

    ' Frames follow the same pattern but write only the index and Name under prefix "RM".
    With VB_Konstante.Rahmen(WertZZ)
      ' Nur wenn Bezeichnung gefüllt ist wird diese aufgezeichnet
      If .Name <> "" Then
        Xw.WriteStartElement("Rahmen")
        Xw.WriteAttributeString("Nr", WertZZ)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-00-x", WertZZ)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-01-x", .Name)
        ' Closes the Rahmen element.
        Xw.WriteEndElement()
      End If
    End With

  End Sub

  ''' <summary>
  '''  Speichern der Konstanten Daten 
  ''' </summary>
  Private Sub Daten_Speichern_Konstanten_Abstandshalter(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)

    Dim s As String = "AH"

    ' Spacers follow the same pattern under prefix "AH", writing only the index and Name.
    With VB_Konstante.Abstandshalter(WertZZ)
      ' Nur wenn Bezeichnung gefüllt ist wird diese aufgezeichnet
      If .Name <> "" Then
        Xw.WriteStartElement("Abstandshalter")
        Xw.WriteAttributeString("Nr", WertZZ)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-00-x", WertZZ)
        XML_Schreiben(Xw, s & "-" & WertZZ & "-00-00-01-x", .Name)
        ' Closes the Abstandshalter element.
        Xw.WriteEndElement()
      End If
    End With

  End Sub

End Module
