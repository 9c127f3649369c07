''' <summary>
''' Direction codes as the components store them in Himmelsrichtung (see Class_Wand, Class_Dach).
''' </summary>
Public Enum Himmelsrichtungen
    N = -7
    W = -6
    S = -5
    O = -4
    NW = -3
    SW = -2
    NO = -1
    SO = 0
End Enum
