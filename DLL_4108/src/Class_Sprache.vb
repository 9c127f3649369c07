' Writes Wert into the My.Settings entry named by Index, replacing its value.
Option Strict Off
Option Explicit On

Public Class Class_Sprache

    Public Sub New()

    End Sub

    Public Sub SpracheSetzen(ByVal Index As String, ByVal Wert As String)
        My.Settings.Item(Index) = Wert
    End Sub

End Class
