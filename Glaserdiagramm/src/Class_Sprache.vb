''' <summary>
''' Stores a string value in the application settings under the given setting name.
''' </summary>
Public Class Class_Sprache

    Public Sub SpracheSetzen(Index As String, Wert As String)

        ' An unknown setting name makes this indexer throw.
        My.Settings()(Index) = Wert
    End Sub
End Class
