' Helpers that turn values into text for output and parse them back: dates, anonymised postal
' codes, length-limited strings, point-decimal numbers, and XML elements whose angle brackets are
' swapped for substitute characters. XML_Schreiben and ReplaceX go together, with ReplaceX's read
' direction undoing its write direction.
Imports Infragistics.Win.UltraWinExplorerBar

Partial Module Modul_Speichern_Laden

#Region "Schreiben DIBT"

#Region "Anonymisierung"


  Public Function PLZ_Anonym(ByVal Wert As String) As String

    ' Keeps at most the first three characters and appends "XX", so "12345" becomes "123XX".
    Return Left(Wert, 3) & "XX"

  End Function

#End Region

#Region "Datum"

  Public Function Datum_XML(ByVal Datum As Date) As String
    Dim Tag, Monat, Jahr As Integer

    Tag = Datum.Day
    Monat = Datum.Month
    Jahr = Datum.Year

    ' Years below 1800 get "20" prefixed, so year 24 gives "2024". The result has the form
    ' yyyy-MM-dd, e.g. "2024-03-07".
    If Jahr < 1800 Then Datum_XML = "20" & CStr(Jahr) & "-" Else Datum_XML = CStr(Jahr) & "-"

    If Monat < 10 Then Datum_XML = Datum_XML & "0" & CStr(Monat) & "-" Else Datum_XML = Datum_XML & CStr(Monat) & "-"

    If Tag < 10 Then Datum_XML = Datum_XML & "0" & CStr(Tag) Else Datum_XML = Datum_XML & CStr(Tag)

  End Function


  Public Function Datum_DIBT(ByVal Datum As Date) As String
    Dim Tag, Monat, Jahr As Integer

    Tag = Datum.Day
    Monat = Datum.Month
    Jahr = Datum.Year

    ' Builds dd.MM.yyyy, e.g. 7 March 2024 gives "07.03.2024", with the same year rule as
    ' Datum_XML.
    If Tag < 10 Then Datum_DIBT = "0" & CStr(Tag) & "." Else Datum_DIBT = CStr(Tag) & "."

    If Monat < 10 Then Datum_DIBT = Datum_DIBT & "0" & CStr(Monat) & "." Else Datum_DIBT = Datum_DIBT & CStr(Monat) & "."

    If Jahr < 1800 Then Datum_DIBT = Datum_DIBT & "20" & CStr(Jahr) Else Datum_DIBT = Datum_DIBT & CStr(Jahr)

  End Function

#End Region

#Region "String"

  Public Function Left(ByVal sText As String, ByVal nLen As Integer) As String
    ' Clamping means a length longer than the text returns the whole text instead of throwing.
    If nLen > sText.Length Then nLen = sText.Length
    Return sText.Substring(0, nLen)
  End Function

  ' Renvoie les n derniers caractères de la chaîne
  Public Function Right(ByVal sText As String, ByVal nLen As Integer) As String
    If nLen > sText.Length Then nLen = sText.Length
    Return sText.Substring(sText.Length - nLen)
  End Function

#End Region

#Region "Zahl"

  Public Function Replace_Komma_in_Punkt(ByVal Wert As String)

    Replace_Komma_in_Punkt = Replace(Wert, ",", ".")

  End Function

  Public Function Wert_Schreiben(ByVal Wert As Single, ByVal Komma As Integer) As Object

    ' Grouping is turned off, and a comma decimal separator becomes a point, so 1234.567 with
    ' Komma 2 gives "1234.57".
    Return Replace_Komma_in_Punkt(FormatNumber(Wert, Komma, , , TriState.False))

  End Function


#End Region

#Region "String"

  ''' <summary>
  ''' Max above zero truncates the text and Min above zero pads it with dots; zero disables either
  ''' bound. For example, "Abc" with Min 5 gives "Abc..".
  ''' </summary>
  Public Function String_Schreiben(ByVal Wert As String, ByVal Min As Integer, ByVal Max As Integer) As String
    Dim Wert_Soll As String = Wert

    If Max > 0 Then
      If Wert.Length > Max Then Wert_Soll = Left(Wert, Max)
    End If

    Dim Endung As String = "."

    If Min > 0 Then
      If Wert.Length < Min Then
        ' The pad count uses the original length, which is fine because padding only happens when
        ' the text is shorter than Min.
        Dim Anzahl As Integer = Min - Wert.Length
        For i = 1 To Anzahl
          Wert_Soll = Wert_Soll & Endung
        Next
      End If
    End If

    String_Schreiben = Wert_Soll

  End Function

#End Region


#End Region

#Region "Schreiben"

  Public Sub XML_Schreiben(ByVal XML As Xml.XmlWriter, ByVal name As String, ByVal Wert As String)

    XML.WriteStartElement(name)
    ' Text goes through ReplaceX in write direction before it is written.
    XML.WriteString(ReplaceX(Wert, True))
    XML.WriteEndElement()

  End Sub


  Public Function ReplaceX(ByVal Wert As String, ByVal Richtung As Boolean)
    Const Schreiben = True
    Const Lesen = False

    ' True swaps "<" and ">" for substitute characters, and False swaps them back.
    Select Case Richtung

      Case Lesen
        Wert = Replace(Wert, "¬", "<")
        Wert = Replace(Wert, "¯", ">")

      Case Schreiben
        Wert = Replace(Wert, "<", "¬")
        Wert = Replace(Wert, ">", "¯")

    End Select

    ReplaceX = Wert

  End Function

#End Region


#Region "Laden"

  Public Function XML_Laden_Single(ByVal Wert As String) As Single

    ' A comma is read as the decimal separator too, and parsing uses the invariant culture; an empty
    ' string throws.
    Wert = Replace(Wert, ",", ".")

    XML_Laden_Single = Single.Parse(Wert, System.Globalization.CultureInfo.InvariantCulture)

  End Function


#End Region

End Module
