Imports DLL_6946

''' <summary>
''' Checks Class_UWert against hand-worked U-values by filling the surface resistances and a layer
''' grid indexed (section, layer), calling UWert_Berechnen and reading VB_UWert.
''' </summary>
Public Class Test_DLL6946

    <Fact>
    Public Sub UWert_dreischichtige_Wand_nach_Handrechnung()
        ' 1 cm Putz (0,7 W/mK), 24 cm Ziegel (0,6 W/mK) und 12 cm Dämmung (0,04 W/mK):
        ' U = 1 / (0,13 + 0,01/0,7 + 0,24/0,6 + 0,12/0,04 + 0,04)
        Dim UWert As New Class_UWert
        UWert.Clear()
        UWert.VB_Class_RSI = 0.13
        UWert.VB_Class_RSE = 0.04
        UWert.VB_Class_BT_Dicke(1, 1) = 0.01 : UWert.VB_Class_BT_Lambda(1, 1) = 0.7
        UWert.VB_Class_BT_Dicke(1, 2) = 0.24 : UWert.VB_Class_BT_Lambda(1, 2) = 0.6
        UWert.VB_Class_BT_Dicke(1, 3) = 0.12 : UWert.VB_Class_BT_Lambda(1, 3) = 0.04
        UWert.UWert_Berechnen()
        ' Worked: 0.13 + 0.0143 + 0.4 + 3 + 0.04 = 3.5843, so U ≈ 0.279.
        Assert.Equal(1 / (0.13 + 0.01 / 0.7 + 0.24 / 0.6 + 0.12 / 0.04 + 0.04), UWert.VB_UWert, 4)
    End Sub

    <Fact>
    Public Sub UWert_inhomogene_Schicht_ist_Mittel_aus_oberem_und_unterem_Grenzwert()
        ' 10 cm Dämmung (0,04 W/mK), zu 20 % von Holz (0,13 W/mK) durchsetzt.
        Dim UWert As New Class_UWert
        UWert.VB_Class_RSI = 0.13
        UWert.VB_Class_RSE = 0.04
        ' Section 2 (wood) gets 20 %, and the expected formula gives section 1 the remaining 80 %.
        UWert.VB_Class_Anteil(2) = 20
        UWert.VB_Class_BT_Dicke(1, 1) = 0.1 : UWert.VB_Class_BT_Lambda(1, 1) = 0.04
        UWert.VB_Class_BT_Dicke(2, 1) = 0.1 : UWert.VB_Class_BT_Lambda(2, 1) = 0.13
        UWert.UWert_Berechnen()
        Dim Oben As Double = 1 / (0.8 / (0.17 + 0.1 / 0.04) + 0.2 / (0.17 + 0.1 / 0.13))
        Dim Unten As Double = 0.17 + 0.1 / (0.8 * 0.04 + 0.2 * 0.13)
        ' Worked, with 0.17 = 0.13 + 0.04: Oben ≈ 1 / (0.2996 + 0.2129) ≈ 1.951 and Unten ≈ 0.17 +
        ' 1.724 ≈ 1.894, so U = 2 / 3.845 ≈ 0.520.
        Assert.Equal(2 / (Oben + Unten), UWert.VB_UWert, 3)
    End Sub

End Class
