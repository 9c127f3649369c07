' Declares the data types the control works with, and holds no logic of its own. A component
' record pairs single-value settings with unsized arrays, and a result record holds only text and
' single-precision values. A nine-member enum names positions on a three-by-three grid, and an
' evaluation record consists only of arrays.
Partial Public Class GlaserControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' As a structure, VarBauteil is copied on assignment. Its scalar fields are duplicated, but
    ''' its array fields are references, so both copies then share the same arrays.
    ''' </summary>
    Public Structure VarBauteil

        Public Bauvorhaben As String

        Public Buerozeile As String

        Public DatenPfad As String

        Public RSI As Single

        Public RSE As Single

        Public UWert As Single

        Public DIN_Norm_4108_3 As Single

        Public Tau_Temp_Innen As Single

        Public Tau_Temp_Aussen As Single

        Public Tau_Feucht_Innen As Single

        Public Tau_Feucht_Aussen As Single

        Public Tau_Dauer As Single

        Public Tau_Wasserdampfteildruck_Innen As Single

        Public Tau_Wasserdampfteildruck_Aussen As Single

        Public Dunst_Temp_Aussen As Single

        Public Dunst_Temp_Innen As Single

        Public Dunst_Temp_Dach As Single

        Public Dunst_Temp_Dach_Ja As Single

        Public Dunst_Feucht_Aussen As Single

        Public Dunst_Feucht_Innen As Single

        Public Dunst_Dauer As Single

        Public Dunst_Wasserdampfteildruck_Innen As Single

        Public Dunst_Wasserdampfteildruck_Aussen As Single

        Public Dunst_Saettigungsdampfdruck_Taubereich_Wand As Single

        Public Dunst_Saettigungsdampfdruck_Taubereich_Dach As Single

        ''' <summary>
        ''' This array and the ones after it are declared without bounds, so they are Nothing in a
        ''' new instance. They must be allocated, for example with ReDim, before any element is
        ''' used. Nothing in the type keeps their lengths equal.
        ''' </summary>
        Public Bezeichnung() As String

        Public Dichte() As Single

        Public Dicke() As Single

        Public Lambda() As Single

        Public Mue_Min() As Single

        Public Mue_Max() As Single

        Public Schraffur() As Single

        Public Prozent As Single

        Public Typ As String

        Public Schichtbereich As String

    End Structure

    ''' <summary>
    ''' VarErgebnis contains no arrays, so a copied value is fully independent of the original.
    ''' </summary>
    Public Structure VarErgebnis

        Public Fall As String

        Public Tauwasser_gi As Single

        Public Tauwasser_ge As Single

        Public Tauwasser_m_W_T As Single

        Public Verdunstung_gi As Single

        Public Verdunstung_ge As Single

        Public Verdunstung_m_W_V As Single

        Public Ergebnis As String

    End Structure

    ''' <summary>
    ''' Ermöglicht die Quader positionierung
    ''' </summary>
    Public Enum XYPosition
        ''' <summary>
        ''' The upper left corner.
        ''' </summary>
        UpperLeft
        ''' <summary>
        ''' The upper middle.
        ''' </summary>
        UpperMiddle
        ''' <summary>
        ''' The upper right corner.
        ''' </summary>
        UpperRight
        ''' <summary>
        ''' The center left side.
        ''' </summary>
        CenterLeft
        ''' <summary>
        ''' The center middle.
        ''' </summary>
        CenterMiddle
        ''' <summary>
        ''' The center right side.
        ''' </summary>
        CenterRight
        ''' <summary>
        ''' The lower left corner.
        ''' </summary>
        LowerLeft
        ''' <summary>
        ''' The lower middle.
        ''' </summary>
        LowerMiddle
        ''' <summary>
        ''' The lower right corner.
        ''' </summary>
        LowerRight
    End Enum

    ''' <summary>
    ''' Every field here is an unsized array that stays Nothing until it is assigned. The plain and
    ''' _Dunst arrays are separate, and nothing ties their lengths together.
    ''' </summary>
    Public Structure VarAuswertung

        Public Temperatur() As Single

        Public Lambda() As Single

        Public Temp() As Single

        Public Dampf() As Single

        Public Dampf_Dunst() As Single

        Public Temp_Dunst() As Single

        Public Lambda_Dunst() As Single

    End Structure

End Class
