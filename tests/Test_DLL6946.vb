Imports DLL_6946

Public Class Test_DLL6946

    <Fact>
    Public Sub UWert_zweischichtige_Wand_nach_Handrechnung()
        ' 24 cm Ziegel (0,6 W/mK) und 12 cm Dämmung (0,04 W/mK):
        ' U = 1 / (0,13 + 0,24/0,6 + 0,12/0,04 + 0,04) = 1 / 3,57
        Dim UWert As New Class_UWert
        UWert.VB_Class_RSI = 0.13
        UWert.VB_Class_RSE = 0.04
        UWert.VB_Class_Anteil(1) = 1
        UWert.VB_Class_BT_Dicke(1, 1) = 0.24 : UWert.VB_Class_BT_Lambda(1, 1) = 0.6
        UWert.VB_Class_BT_Dicke(1, 2) = 0.12 : UWert.VB_Class_BT_Lambda(1, 2) = 0.04
        UWert.UWert_Berechnen()
        Assert.Equal(1 / 3.57, UWert.VB_UWert, 4)
    End Sub

End Class
