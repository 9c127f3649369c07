Imports System.Windows.Forms
Imports Glaserdiagramm

Public Class Test_Glaserdiagramm

    ' Klima nach DIN 4108-3: Tauperiode 20 °C / 50 % innen, -10 °C / 80 % außen, 1440 h;
    ' Putz 1 cm, dann die Schichten in der Reihenfolge von innen nach außen.
    Private Shared Function Berechnen(Norm As Single, ParamArray Schichten As Object()()) As GlaserControl
        Dim Glaser As New GlaserControl
        Glaser.Size = New Drawing.Size(900, 600)
        Glaser.Clear()
        Glaser.RSI = 0.13 : Glaser.RSE = 0.04
        Glaser.DIN_Norm_4108_3 = Norm
        Glaser.Tau_Temp_Innen = 20 : Glaser.Tau_Temp_Aussen = -10
        Glaser.Tau_Feucht_Innen = 50 : Glaser.Tau_Feucht_Aussen = 80 : Glaser.Tau_Dauer = 1440
        Glaser.Dunst_Temp_Innen = 12 : Glaser.Dunst_Temp_Aussen = 12
        Glaser.Dunst_Feucht_Innen = 70 : Glaser.Dunst_Feucht_Aussen = 70 : Glaser.Dunst_Dauer = 2160
        Glaser.Typ = "Außenwand"
        Glaser.Add(1, "Putz", 1400, 0.01, 0.7, 10, 10, 1)
        For i = 0 To Schichten.Length - 1
            Glaser.Add(i + 2, Schichten(i)(0), 0, Schichten(i)(1), Schichten(i)(2), Schichten(i)(3), Schichten(i)(4), 0)
        Next
        Glaser.Prozent = 100 : Glaser.Schichtbereich = "1"
        Glaser.Aktualisieren()
        Return Glaser
    End Function

    Private Shared Function Feld(Glaser As GlaserControl, Name As String) As String
        Return Glaser.Controls.Find(Name, True)(0).Text
    End Function

    ' Sättigungsdampfdruck nach DIN 4108-3 in Pa.
    Private Shared Function Ps(Theta As Double) As Double
        If Theta < 0 Then Return 4.689 * (1.486 + Theta / 100) ^ 12.3
        Return 288.68 * (1.098 + Theta / 100) ^ 8.02
    End Function

    ' Innendämmung: 12 cm Dämmung (λ 0,04, µ 1) vor 20 cm Beton (λ 2,1, µ 70/150).
    ' Tauwasser fällt in der Ebene zwischen Dämmung und Beton aus.
    Private Shared ReadOnly Innendaemmung As Object()() = {New Object() {"Dämmung", 0.12, 0.04, 1, 1}, New Object() {"Beton", 0.2, 2.1, 70, 150}}

    Private Shared Function Ebenentemperatur() As Double
        Dim Q As Double = 30 / (0.13 + 0.01 / 0.7 + 0.12 / 0.04 + 0.2 / 2.1 + 0.04)
        Return 20 - Q * (0.13 + 0.01 / 0.7 + 0.12 / 0.04)
    End Function

    <Fact>
    Public Sub Innendaemmung_ergibt_Tauwasser_in_der_Ebene_vor_dem_Beton()
        Dim Glaser = Berechnen(0, Innendaemmung)
        ' m_W,T = t_T * ((p_i - p_sw) / Z_i - (p_sw - p_e) / Z_e), Z = 1,5E6 * s_d; außen gilt µ max.
        Dim Psw As Double = Ps(Ebenentemperatur())
        Dim gi As Double = (0.5 * Ps(20) - Psw) / (1500000.0 * (0.1 + 0.12))
        Dim ge As Double = (Psw - 0.8 * Ps(-10)) / (1500000.0 * 0.2 * 150)
        Dim Hand As Double = 1440 * (gi - ge)
        Assert.StartsWith("Fall b", Feld(Glaser, "Auswertung_Text"))
        Assert.InRange(CDbl(Feld(Glaser, "Text_Tau_m_W_T")), Hand * 0.99, Hand * 1.01)
    End Sub

    <Fact>
    Public Sub Aussendaemmung_ergibt_kein_Tauwasser()
        ' 24 cm Ziegel (λ 0,6, µ 5/10) mit 12 cm Dämmung außen.
        Dim Glaser = Berechnen(0, New Object() {"Ziegel", 0.24, 0.6, 5, 10}, New Object() {"Dämmung", 0.12, 0.04, 1, 1})
        Assert.StartsWith("Fall a", Feld(Glaser, "Auswertung_Text"))
        Assert.Equal(0, CDbl(Feld(Glaser, "Text_Tau_m_W_T")))
    End Sub

    <Fact>
    Public Sub Tauwassermenge_nach_DIN_4108_3_2010()
        Dim Glaser = Berechnen(1, Innendaemmung)
        ' M_c = t_c * δ0 * ((p_i - p_c) / s_d,i - (p_c - p_e) / s_d,e), δ0 = 2E-10 kg/(m s Pa),
        ' t_c = 1440 h; in der Tauperiode gilt hier µ min.
        Dim Pc As Double = Ps(Ebenentemperatur())
        Dim Hand As Double = 1440 * 3600 * 0.0000000002 * ((0.5 * Ps(20) - Pc) / 0.22 - (Pc - 0.8 * Ps(-10)) / (0.2 * 70))
        Assert.InRange(CDbl(Feld(Glaser, "Text_Tau_m_W_T")), Hand * 0.99, Hand * 1.01)
    End Sub

    <Fact>
    Public Sub Wand_mit_acht_Schichten_2010_ergibt_kein_Tauwasser()
        ' Acht Schichten: 30 cm Ziegel in sechs Lagen (λ 0,6, µ 10), 12 cm Dämmung außen. Das s_d
        ' bis außen für Schicht 7 und 8 zieht jede Schicht davor ab.
        Dim Ziegel As Object() = {"Ziegel", 0.05, 0.6, 10, 10}
        Dim Glaser = Berechnen(1, Ziegel, Ziegel, Ziegel, Ziegel, Ziegel, Ziegel, New Object() {"Dämmung", 0.12, 0.04, 1, 1})
        Assert.StartsWith("Fall a", Feld(Glaser, "Auswertung_Text"))
    End Sub

    <Fact>
    Public Sub Tauwasser_in_zwei_Ebenen_verdunstet_ueber_die_Schichten_dazwischen()
        ' Dämmung, Beton (µ 50), Dämmung, Sperre (µ 1000): Tauwasser vor dem Beton und vor der Sperre.
        Dim Glaser = Berechnen(0, New Object() {"Dämmung", 0.1, 0.04, 1, 1}, New Object() {"Beton", 0.1, 2.1, 50, 50}, New Object() {"Dämmung", 0.1, 0.04, 1, 1}, New Object() {"Sperre", 0.01, 0.2, 1000, 1000})
        Assert.StartsWith("Fall c", Feld(Glaser, "Auswertung_Text"))
        ' Z_z = 1,5E6 * (s_d Beton + s_d Dämmung). Die innere Ebene trocknet zuerst (t_V,1), danach
        ' verdunstet die äußere nach außen und über Z_z + Z_i nach innen; 12 °C / 70 % beidseitig.
        Dim R As Double = 0.13 + 0.01 / 0.7 + 0.1 / 0.04 + 0.1 / 2.1 + 0.1 / 0.04 + 0.01 / 0.2 + 0.04
        Dim P1 As Double = Ps(20 - 30 * (0.13 + 0.01 / 0.7 + 0.1 / 0.04) / R), P2 As Double = Ps(20 - 30 * (R - 0.05 - 0.04) / R)
        Dim Zi As Double = 1500000.0 * 0.2, Zz As Double = 1500000.0 * 5.1, Ze As Double = 1500000.0 * 10, Dp As Double = 0.3 * Ps(12)
        Dim tV1 As Double = 1440 * ((0.5 * Ps(20) - P1) / Zi - (P1 - P2) / Zz) / (Dp / Zi)
        Dim Hand As Double = tV1 * Dp * (1 / Zi + 1 / Ze) + (2160 - tV1) * Dp * (1 / (Zi + Zz) + 1 / Ze)
        Assert.InRange(CDbl(Feld(Glaser, "Text_Dunst_m_W_V")), Hand * 0.98, Hand * 1.02)
    End Sub

    <Fact>
    Public Sub Leeres_Eingabefeld_haelt_die_Aktualisierung_nicht_an()
        ' The user empties the RSI box; the next resize or tab click runs Aktualisieren, which
        ' keeps the value stored before.
        Dim Glaser = Berechnen(0, Innendaemmung)
        Dim Vorher = Feld(Glaser, "Text_Tau_m_W_T")
        Glaser.Controls.Find("Text_RSI", True)(0).Text = ""
        Glaser.Aktualisieren()
        Assert.Equal(Vorher, Feld(Glaser, "Text_Tau_m_W_T"))
    End Sub

End Class
