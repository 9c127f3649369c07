Partial Public Class Class_Structure

    Partial Public Structure VarBTFenster
        ''' <summary>
        ''' Reduction factor for soiling of the glazing (Verschmutzungsfaktor), as the window screen
        ''' enters it.
        ''' </summary>
        Public Faktor_FV As Single
    End Structure

End Class
