Imports System.IO
Imports System.Text

''' <summary>
''' Reads and writes an INI file such as Daten.dat: "[Abschnitt]" lines followed by "Schluessel=Wert"
''' lines. Section and key names are compared without regard to case. A missing file, section or key
''' gives the passed default; Write creates what is missing.
''' </summary>
Public Class Modul_INI

    Private ReadOnly Datei As String

    Public Sub New(ByVal Datei As String)
        Me.Datei = Datei
    End Sub

    Public Function ReadString(ByVal Abschnitt As String, ByVal Schluessel As String, ByVal Standard As String) As String
        Dim Zeilen As List(Of String) = Lesen()
        Dim Index As Integer = Suchen(Zeilen, Abschnitt, Schluessel, Nothing)
        If Index < 0 Then Return Standard
        Return Zeilen(Index).Substring(Zeilen(Index).IndexOf("="c) + 1).Trim()
    End Function

    Public Function ReadSingle(ByVal Abschnitt As String, ByVal Schluessel As String, ByVal Standard As String) As Single
        Return CSng(ReadString(Abschnitt, Schluessel, Standard))
    End Function

    Public Function ReadBoolean(ByVal Abschnitt As String, ByVal Schluessel As String, ByVal Standard As Boolean) As Boolean
        Return CBool(ReadString(Abschnitt, Schluessel, CStr(Standard)))
    End Function

    Public Sub Write(ByVal Abschnitt As String, ByVal Schluessel As String, ByVal Wert As Object)
        Dim Zeilen As List(Of String) = Lesen()
        Dim Ende As Integer
        Dim Index As Integer = Suchen(Zeilen, Abschnitt, Schluessel, Ende)
        Dim Zeile As String = Schluessel & "=" & CStr(Wert)
        If Index >= 0 Then
            Zeilen(Index) = Zeile
        ElseIf Ende >= 0 Then
            Zeilen.Insert(Ende, Zeile)
        Else
            Zeilen.Add("[" & Abschnitt & "]")
            Zeilen.Add(Zeile)
        End If
        File.WriteAllLines(Datei, Zeilen, Encoding.Default)
    End Sub

    Private Function Lesen() As List(Of String)
        If Not File.Exists(Datei) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(Datei, Encoding.Default))
    End Function

    ''' <summary>
    ''' Returns the line index of the key in the section, or -1. Ende is the index after the last
    ''' non-empty line of the section, or -1 when the section is missing.
    ''' </summary>
    Private Function Suchen(ByVal Zeilen As List(Of String), ByVal Abschnitt As String, ByVal Schluessel As String, ByRef Ende As Integer) As Integer
        Dim ImAbschnitt As Boolean = False
        Ende = -1
        For i As Integer = 0 To Zeilen.Count - 1
            Dim Zeile As String = Zeilen(i).Trim()
            If Zeile.StartsWith("[") AndAlso Zeile.EndsWith("]") Then
                ImAbschnitt = String.Equals(Zeile.Substring(1, Zeile.Length - 2).Trim(), Abschnitt, StringComparison.OrdinalIgnoreCase)
                If ImAbschnitt Then Ende = i + 1
            ElseIf ImAbschnitt AndAlso Zeile <> "" Then
                Ende = i + 1
                Dim Gleich As Integer = Zeile.IndexOf("="c)
                If Gleich > 0 AndAlso String.Equals(Zeile.Substring(0, Gleich).Trim(), Schluessel, StringComparison.OrdinalIgnoreCase) Then
                    Return i
                End If
            End If
        Next
        Return -1
    End Function

End Class
