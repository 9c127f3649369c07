''' <summary>
''' Objectklasse für die Belegung von Combobox 
''' </summary>
Public Class ListItem

    Property Text As String

    Property ItemData As Object

    Sub New(ByVal text As String, ByVal itemData As Object)
        Me.Text = text
        Me.ItemData = itemData
    End Sub

    ''' <summary>
    ''' A ComboBox displays ToString, so it shows Text and never ItemData.
    ''' </summary>
    Overrides Function ToString() As String
        Return Me.Text
    End Function
End Class
