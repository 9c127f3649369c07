''' <summary>
''' Writes a string value into the application setting named by the caller.
''' </summary>
Public Class Class_Sprache

    Public Sub New()
    End Sub

    Public Sub SpracheSetzen(Index As String, Wert As String)
        My.Settings.Item(Index) = Wert
    End Sub

End Class
