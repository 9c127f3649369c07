' Codes of Class_Structure that the DIN V 18599 library (DLL_18599) compares with the values the
' program stores.
Partial Public Class Class_Structure

    ''' <summary>Orientation codes -7 to 0, as the component screens store them.</summary>
    Public Enum Ausrichtung
        Nord = -7
        West = -6
        Sued = -5
        Ost = -4
        NordWest = -3
        SuedWest = -2
        NordOst = -1
        SuedOst = 0
    End Enum

    ''' <summary>Energy saving regulation, the codes of the law selection (EnEV 2014 = 5, EnEV 2016 = 6, GEG 2020 = 8).</summary>
    Public Enum Energieeinsparverordnung
        EnEV2007 = 2
        EnEV2009 = 3
        DIN_V_4108_6 = 4
        EnEV2014 = 5
        EnEV2016 = 6
        GEG2020 = 8
    End Enum

    ''' <summary>Law of a calculation (DLL_Gesetz), the same codes as Energieeinsparverordnung.</summary>
    Public Enum VarGesetzArt
        WSVO1995 = 0
        EnEV2004 = 1
        EnEV2007 = 2
        EnEV2009 = 3
        EnEV2014 = 5
        GEG2023 = 10
    End Enum

    ''' <summary>Usage of a knee wall (Abseite): 0 is the only kind.</summary>
    Public Enum Nutzungsart_Bauteil
        Bauteil_180 = 0
    End Enum

End Class
