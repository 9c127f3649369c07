' Supplies translated text: MySprache picks one segment of a pipe-separated string according to
' My.Settings.Sprache, and MySpracheXML returns its argument as is.
Option Explicit On
Option Strict Off


Module Modul_Sprache

    ''' <summary>
    ''' No language selection happens here; the input comes back unchanged.
    ''' </summary>
    Public Function MySpracheXML(ByVal MyString As String) As String

        MySpracheXML = MyString

        Return MySpracheXML

    End Function

    ''' <summary>
    ''' Expects eight segments in the order Deutsch, English, Française, Español, Lengua, Lingua,
    ''' Dutch, Svenska, followed by a final pipe; the text after the last pipe is dropped, so
    ''' "a|b|c|d|e|f|g|h|" with setting 2 returns "b".
    ''' </summary>
    Function MySprache(ByVal MyString As String) As String

        Dim Deutsch, English, Française, Español, Lengua, Lingua, Dutch, Svenska As String
        Dim eTemp As String

        Dim Pruefen As Single

        eTemp = MyString

        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = MyString
        End If

        ' When the input has fewer pipes, InStrRev returns 0 and Mid from position 1 returns the
        ' whole remainder, so every language not yet assigned gets the leftmost segment; input
        ' without any pipe comes back whole for every setting.
        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        Svenska = Mid(eTemp, Pruefen + 1)

        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        Dutch = Mid(eTemp, Pruefen + 1)

        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If


        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        Lingua = Mid(eTemp, Pruefen + 1)

        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        Lengua = Mid(eTemp, Pruefen + 1)

        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        Español = Mid(eTemp, Pruefen + 1)

        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        Française = Mid(eTemp, Pruefen + 1)

        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        English = Mid(eTemp, Pruefen + 1)

        If Pruefen <> 0 Then
            eTemp = Left(eTemp, Pruefen - 1)
        Else
            eTemp = eTemp
        End If

        Pruefen = InStrRev(eTemp, "|", , CompareMethod.Binary)
        Deutsch = Mid(eTemp, Pruefen + 1)

        ' Any setting outside 1 to 8 falls back to the German segment.
        Select Case My.Settings.Sprache
            Case 1
                MySprache = Deutsch
            Case 2
                MySprache = English
            Case 3
                MySprache = Française
            Case 4
                MySprache = Español
            Case 5
                MySprache = Lengua
            Case 6
                MySprache = Lingua
            Case 7
                MySprache = Dutch
            Case 8
                MySprache = Svenska
            Case Else
                MySprache = Deutsch
        End Select

        Return MySprache

    End Function

End Module
