Public Class Class_Sprache
    ' Führt die Programmsprache nach
    ' Speichert die Beschriftungen, die in den App-Settings hinterlegt sind.
    Public Sub SpracheSetzen(ByVal Index As String, ByVal Wert As String)
        ' Index must name an existing setting; unknown names throw
        ' SettingsPropertyNotFoundException.
        My.Settings.Item(Index) = Wert
    End Sub
End Class
