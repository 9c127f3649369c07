Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Bitmap
Imports System.Drawing.Color
Imports System.Drawing.Brush
Imports System.Drawing
Imports dotnetCHARTING
Imports dotnetCHARTING.WinForms
Imports Infragistics.Win.UltraWinTabControl
Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

    Public Sub Aktion_Gauge_Ergebnisse_WB_18599_2014_2016_KFW()
        '-------------------------------------------------------------------------------------------------------------------------
        ' Darstellung nach EnEV nach der Verbraucherinfo basierend auf Endenergiebedarf
        '-------------------------------------------------------------------------------------------------------------------------
        ' Nähere Informationen zu dotnetCharting stehen unter http://download-csharp.dotnetcharting.com/Manual/ verfügbar
        '
        Chart1.TempDirectory = "temp"
        ' Um Fehler aufzuspüren, auf true setzen.
        Chart1.Debug = True
        ' Gibt die Möglichkeit entweder die Legende anzeigen oder nicht.
        Chart1.LegendBox.Visible = False
        ' Die Hintergrundfarbe des Diagramms ändern.
        Chart1.Background.Color = Color.AliceBlue
        ' Das Diagramm soll Gauges darstellen.
        Chart1.Type = ChartType.Gauges
        ' Größe des Charts in Pixel angeben.
        Chart1.Size = New Size(600, 370)
        ' Wert soll in 3D ausgegeben werden.
        Chart1.Use3D = True
        ' Shading für die 3D
        Chart1.ShadingEffectMode = ShadingEffectMode.One
        ' Rand um die Charts festlegen.
        Chart1.Margin = CStr(2)
        ' Hintergrundfarbe für die Grafik(MeinChart) Definieren.
        Chart1.DefaultSeries.Background.Color = Color.White
        ' Die einzeln dargestellten Balkengraphen vom Rand abstand halten.
        Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        ' Ausrichtung der Label festlegen.
        Chart1.DefaultElement.SmartLabel.Alignment = LabelAlignment.Center
        ' Definiert die Schriftfarbe für Beschriftungen.
        Chart1.DefaultElement.SmartLabel.Color = Color.Black
        ' Titelinfo einfügen
        Chart1.TitleBox.Visible = True
        ' Die Box soll oben platziert werden.
        Chart1.TitleBox.Position = TitleBoxPosition.LeftTop
        ' Alignment
        Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        ' Schriftfarbe einfügen
        Chart1.TitleBox.Label.Color = Color.Black
        ' Hintergrundfarbe einfügen
        Chart1.TitleBox.Background.Color = Color.LightYellow
        ' Kanten Abrunden
        Chart1.TitleBox.CornerTopLeft = BoxCorner.Round
        Chart1.TitleBox.CornerTopRight = BoxCorner.Round
        ' Shaden Effect
        Chart1.TitleBox.Background.ShadingEffectMode = ShadingEffectMode.Five

        ' Komplette Collection Löschen
        Chart1.SeriesCollection.Clear()
        Dim Energieklasse_hinzu As String = ""
        ' Only law codes 2 and 5 (EnEV 2014) and 3 and 6 (EnEV 2016) get a suffix. Every other
        ' value leaves the title without one.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            Case 2.0, 5.0
                Energieklasse_hinzu = " (EnEV 2014)"
            Case 3.0, 6.0
                Energieklasse_hinzu = " (EnEV 2016)"
        End Select
        Chart1.Title = MySprache(My.Settings.Beschriftung_Berechnungsart_WB_18599) + Energieklasse_hinzu

        Dim MyColl As SeriesCollection
        MyColl = New SeriesCollection()

        ' The series indexes 0 to 4 below rely on the order getGaugeDataWB18599KfW adds them:
        ' primary energy existing/permitted, primary energy percent, HT existing/permitted, HT
        ' percent, CO2. If that function fails in its Try block, its exception is passed on here.
        MyColl = getGaugeDataWB18599KfW()
        MyColl(0).YAxis = New Axis

        MyColl(0).YAxis.FormatString = "0.0"
        ' Schriftgröße richtig einstellen.
        MyColl(0).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        MyColl(0).GaugeType = 3

        MyColl(1).YAxis = New Axis
        ' Das Format der Y-Werte der Y-Achse definieren.
        MyColl(1).YAxis.FormatString = "0.0"
        ' Die Werte mit "ShowValue" Label für jedes Element anzeigen.
        MyColl(1).DefaultElement.ShowValue = True
        ' Höchsten Wert der Grafik bestimmen
        Select Case VB_Allgemein.Bewertung.KfW.Q_p_Prozent
            ' Select Case takes the first matching branch, so exactly 100 lands here. Anything up
            ' to 200 gets ticks every 50, and anything above gets ticks every 100.
            Case Is <= 100.0
                MyColl(1).YAxis.Interval = 50
            Case 100.0 To 200.0
                MyColl(1).YAxis.Interval = 50
            Case Is > 200.0
                MyColl(1).YAxis.Interval = 100
        End Select
        ' Schriftgröße richtig einstellen.
        MyColl(1).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        MyColl(1).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) + " [kWh/m²a]"
        MyColl(1).GaugeType = 1

        MyColl(2).YAxis = New Axis

        MyColl(2).YAxis.FormatString = "0.000"
        ' Schriftgröße richtig einstellen.
        MyColl(2).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        MyColl(2).GaugeType = 3

        MyColl(3).YAxis = New Axis
        ' Das Format der Y-Werte der Y-Achse definieren.
        MyColl(3).YAxis.FormatString = "0.0"
        ' Die Werte mit "ShowValue" Label für jedes Element anzeigen.
        MyColl(3).DefaultElement.ShowValue = True
        ' Höchsten Wert der Grafik bestimmen
        Select Case VB_Allgemein.Bewertung.KfW.HT_Prozent
            ' Same rule as for primary energy: up to 200 % ticks every 50, above 200 % every 100.
            Case Is <= 100.0
                MyColl(3).YAxis.Interval = 50
            Case 100.0 To 200.0
                MyColl(3).YAxis.Interval = 50
            Case Is > 200.0
                MyColl(3).YAxis.Interval = 100
        End Select
        ' Schriftgröße richtig einstellen.
        MyColl(3).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        MyColl(3).Name = "H`T [W/(m²K)] (KFW)"
        MyColl(3).GaugeType = 1

        MyColl(4).YAxis = New Axis

        MyColl(4).YAxis.FormatString = "0"
        ' Schriftgröße richtig einstellen.
        MyColl(4).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        MyColl(4).Name = "CO2 [kg/(m²a)]"
        MyColl(4).GaugeType = 1

        ' Boxenbereich von Achsen verkleinern
        MyColl(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
        MyColl(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)
        MyColl(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)
        MyColl(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)
        MyColl(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 40)

        Chart1.SeriesCollection.Add(MyColl)

        Chart1.Visible = True

    End Sub

    Public Sub Aktion_Gauge_Ergebnisse_WB_18599_2020_2025_KFW()
        '-------------------------------------------------------------------------------------------------------------------------
        ' Darstellung nach EnEV nach der Verbraucherinfo basierend auf Endenergiebedarf
        '-------------------------------------------------------------------------------------------------------------------------
        ' Nähere Informationen zu dotnetCharting stehen unter http://download-csharp.dotnetcharting.com/Manual/ verfügbar
        '
        Chart1.TempDirectory = "temp"
        ' Um Fehler aufzuspüren, auf true setzen.
        Chart1.Debug = True
        ' Gibt die Möglichkeit entweder die Legende anzeigen oder nicht.
        Chart1.LegendBox.Visible = False
        ' Die Hintergrundfarbe des Diagramms ändern.
        Chart1.Background.Color = Color.AliceBlue
        ' Das Diagramm soll Gauges darstellen.
        Chart1.Type = ChartType.Gauges
        ' Größe des Charts in Pixel angeben.
        Chart1.Size = New Size(600, 370)
        ' Wert soll in 3D ausgegeben werden.
        Chart1.Use3D = True
        ' Shading für die 3D
        Chart1.ShadingEffectMode = ShadingEffectMode.One
        ' Rand um die Charts festlegen.
        Chart1.Margin = CStr(2)
        ' Hintergrundfarbe für die Grafik(MeinChart) Definieren.
        Chart1.DefaultSeries.Background.Color = Color.White
        ' Die einzeln dargestellten Balkengraphen vom Rand abstand halten.
        Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        ' Ausrichtung der Label festlegen.
        Chart1.DefaultElement.SmartLabel.Alignment = LabelAlignment.Center
        ' Definiert die Schriftfarbe für Beschriftungen.
        Chart1.DefaultElement.SmartLabel.Color = Color.Black
        ' Titelinfo einfügen
        Chart1.TitleBox.Visible = True
        ' Die Box soll oben platziert werden.
        Chart1.TitleBox.Position = TitleBoxPosition.LeftTop
        ' Alignment
        Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        ' Schriftfarbe einfügen
        Chart1.TitleBox.Label.Color = Color.Black
        ' Hintergrundfarbe einfügen
        Chart1.TitleBox.Background.Color = Color.LightYellow
        ' Kanten Abrunden
        Chart1.TitleBox.CornerTopLeft = BoxCorner.Round
        Chart1.TitleBox.CornerTopRight = BoxCorner.Round
        ' Shaden Effect
        Chart1.TitleBox.Background.ShadingEffectMode = ShadingEffectMode.Five

        ' Komplette Collection Löschen
        Chart1.SeriesCollection.Clear()
        Dim Energieklasse_hinzu As String = ""
        ' Only codes 8, 10, 12 and 14 get a suffix. The codes 7, 9, 11 and 13, listed as § 3c
        ' variants in Aktion_Skala_Energie_WB, and any unknown value leave the title plain.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            Case 8.0
                Energieklasse_hinzu = " (GEG 2020)"
            Case 10.0
                Energieklasse_hinzu = " (GEG 2023)"
            Case 12.0
                Energieklasse_hinzu = " (GEG 2024)"
            Case 14.0
                Energieklasse_hinzu = " (GModG 2026)"
        End Select
        Chart1.Title = MySprache(My.Settings.Beschriftung_Berechnungsart_WB_18599) + Energieklasse_hinzu

        Dim MyColl As SeriesCollection
        MyColl = New SeriesCollection()

        ' Same fixed order as in the 2014/2016 method: 0 primary energy, 1 its percent, 2 HT, 3 HT
        ' percent, 4 CO2.
        MyColl = getGaugeDataWB18599KfW()
        MyColl(0).YAxis = New Axis

        MyColl(0).YAxis.FormatString = "0.0"
        ' Schriftgröße richtig einstellen.
        MyColl(0).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        MyColl(0).GaugeType = 3

        MyColl(1).YAxis = New Axis
        ' Das Format der Y-Werte der Y-Achse definieren.
        MyColl(1).YAxis.FormatString = "0.0"
        ' Die Werte mit "ShowValue" Label für jedes Element anzeigen.
        MyColl(1).DefaultElement.ShowValue = True
        ' Höchsten Wert der Grafik bestimmen
        Select Case VB_Allgemein.Bewertung.KfW.Q_p_Prozent
            Case Is <= 100.0
                MyColl(1).YAxis.Interval = 50
            Case 100.0 To 200.0
                MyColl(1).YAxis.Interval = 50
            Case Is > 200.0
                MyColl(1).YAxis.Interval = 100
        End Select
        ' Schriftgröße richtig einstellen.
        MyColl(1).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        MyColl(1).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) + " [kWh/m²a]"
        MyColl(1).GaugeType = 1

        MyColl(2).YAxis = New Axis

        MyColl(2).YAxis.FormatString = "0.000"
        ' Schriftgröße richtig einstellen.
        MyColl(2).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        MyColl(2).GaugeType = 3

        MyColl(3).YAxis = New Axis
        ' Das Format der Y-Werte der Y-Achse definieren.
        MyColl(3).YAxis.FormatString = "0.0"
        ' Die Werte mit "ShowValue" Label für jedes Element anzeigen.
        MyColl(3).DefaultElement.ShowValue = True
        ' Höchsten Wert der Grafik bestimmen
        Select Case VB_Allgemein.Bewertung.KfW.HT_Prozent
            Case Is <= 100.0
                MyColl(3).YAxis.Interval = 50
            Case 100.0 To 200.0
                MyColl(3).YAxis.Interval = 50
            Case Is > 200.0
                MyColl(3).YAxis.Interval = 100
        End Select
        ' Schriftgröße richtig einstellen.
        MyColl(3).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        MyColl(3).Name = "H`T [W/(m²K)] (KFW)"
        MyColl(3).GaugeType = 1

        MyColl(4).YAxis = New Axis

        MyColl(4).YAxis.FormatString = "0"
        ' Schriftgröße richtig einstellen.
        MyColl(4).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        MyColl(4).Name = "CO2 [kg/(m²a)]"
        MyColl(4).GaugeType = 1

        ' Boxenbereich von Achsen verkleinern
        MyColl(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
        MyColl(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)
        MyColl(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)
        MyColl(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)
        MyColl(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 40)

        Chart1.SeriesCollection.Add(MyColl)

        Chart1.Visible = True

    End Sub
    '############################################################################################
    ' 2. Gauge Darstellung der Ergebnisse für Zweite Seite vom Zertifikat erstellen, KFW ab 2014
    ' Teil Gauge
    Public Function getGaugeDataWB18599KfW() As SeriesCollection
        Dim MyColl As New SeriesCollection()

        Try
            ' hier wird der Wert "Primärenergiebedarf" gecheckt und bewertet.

            ' Erste Reihe dem Array hinzufügen
            Dim MySeries As New Series("")
            ' Erstes vorhandenes Element dem Feld "MySeries" hinzufügen. Hierbei wird die Bezeichnung "vorhanden" als Beschriftungsname angenommen.
            ' Wert ist der entsprechende Wert "primärenergiebedarf".
            Dim MyElement As New Element(MySprache(My.Settings.Beschriftung_vorhanden))

            MyElement.YValue = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
            ' Aufgrund der Ergebnisses soll die Farbe des Balkens gesetzt werden können
            If VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr Then
                MyElement.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                MyElement.Color = Color.FromArgb(49, 255, 49)
            End If
            ' Das reihung soll mit den Werten "MyElement" hinzugefügt.
            MySeries.Elements.Add(MyElement)
            ' Das zweite Element soll dem Feld "MySeries" hinzugefügt werden.
            ' Wert ist der entsprechende Wert "primärenergiebedarf".
            Dim MyElement2 As New Element(MySprache(My.Settings.Beschriftung_Zulaessig))

            MyElement2.YValue = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            MyElement2.Color = Color.FromArgb(49, 255, 49)

            MySeries.Elements.Add(MyElement2)

            MyColl.Add(MySeries)

            ' Hinzufügen einer neuen Reihe
            Dim MySeries4 As New Series("")
            ' Wert ist der entsprechende Wert "Primärenergiebedarf" in Prozent der Anforderung.
            Dim MyElement5 As New Element(MySprache(My.Settings.Beschriftung_Anforderung))
            ' Single matches the percentage shown as a float with one decimal; the value is not
            ' truncated to an integer despite the int prefix.
            Dim intAfo_Prozent As Single = VB_Allgemein.Bewertung.KfW.Q_p_Prozent

            MyElement5.YValue = intAfo_Prozent
            ' The tooltip shows one decimal in the current culture, e.g. 112.345 becomes "112.3 %"
            ' (or "112,3 %" under a German locale).
            MyElement5.ToolTip = FormatNumber(intAfo_Prozent, 1) & " %"

            ' Exactly 100 % of the requirement counts as met and stays green.
            If intAfo_Prozent > 100 Then
                MyElement5.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                MyElement5.Color = Color.FromArgb(49, 255, 49)
            End If

            MySeries4.Elements.Add(MyElement5)


            MyColl.Add(MySeries4)

            ' Hier wird der Wert "Transmissionswärmeverlust (HT)" gecheckt und bewertet.
            Dim MySeries2 As New Series("")
            Dim MyElement4 As New Element(MySprache(My.Settings.Beschriftung_vorhanden))

            ' Each series gets its own axis so its gauge is scaled independently from the other
            ' series.
            MySeries2.YAxis = New Axis
            MyElement4.YValue = VB_Allgemein.Bewertung.KfW.HT_vorh

            If VB_Allgemein.Bewertung.KfW.HT_vorh > VB_Allgemein.Bewertung.KfW.HT_zul Then
                MyElement4.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                MyElement4.Color = Color.FromArgb(49, 255, 49)
            End If

            MySeries2.Elements.Add(MyElement4)

            Dim MyElement3 As New Element(MySprache(My.Settings.Beschriftung_Zulaessig))

            MyElement3.YValue = VB_Allgemein.Bewertung.KfW.HT_zul
            MyElement3.Color = Color.FromArgb(49, 255, 49)

            MySeries2.Elements.Add(MyElement3)

            MyColl.Add(MySeries2)

            ' Hinzufügen einer neuen Reihe
            Dim MySeries5 As New Series("")
            ' Wert ist der entsprechende Wert "HT" in Prozent der Anforderung.
            Dim MyElement6 As New Element(MySprache(My.Settings.Beschriftung_Anforderung))
            Dim intAHW_Prozent As Single = VB_Allgemein.Bewertung.KfW.HT_Prozent

            MyElement6.YValue = intAHW_Prozent
            MyElement6.ToolTip = FormatNumber(intAHW_Prozent, 1) & " %"

            If intAHW_Prozent > 100 Then
                MyElement6.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                MyElement6.Color = Color.FromArgb(49, 255, 49)
            End If

            MySeries5.Elements.Add(MyElement6)

            MyColl.Add(MySeries5)

            ' Hier wird der Wert "CO2" gecheckt. Nach vereinbarten ist nur eine Angabe dazu nötig, ist kein Nachweis zu führen.
            Dim MySeries6 As New Series("")
            Dim MyElement7 As New Element("CO2")

            MySeries6.YAxis = New Axis
            MyElement7.YValue = VB_Allgemein.Bewertung.CO2_vorh_Jahr
            MyElement7.Color = Color.FromArgb(49, 255, 49)

            MySeries6.Elements.Add(MyElement7)

            MyColl.Add(MySeries6)

        Catch ex As Exception
            Throw
        End Try
        ' When anything inside the Try fails, the exception is passed on to the caller and no
        ' collection is returned.
        Return MyColl
    End Function

    Public Sub Aktion_Skala_Energie_WB()
        ' Hier soll geprüft werden ob aktuell WB oder NWB ausgewählt ist. Dann die Sichtbarkeit der verschiedenen Steuerelemente anpassen
        ' Bei WB Anzeigen (Erzwingen)
        Steuerelement_WB_Label.Visible = True
        Button_Energieklassen_WB.Visible = True
        ' Files löschen, welche noch nicht gelöscht werden konnten
        Steuerelement_WB_Label.Clear()
        ' Pfad ändern
        Steuerelement_WB_Label.DatenPfad = VB_Version.DatenPfadTemp
        ' Namen nach Parameter ändern
        Steuerelement_WB_Label.Bildname = "Label"

        Steuerelement_WB_Label.Wert_vorh = VB_Allgemein.Bewertung.Q_p_vorh_Jahr  ' Primärenergiebedarf
        Steuerelement_WB_Label.Wert_zul_Neubau = VB_Allgemein.Bewertung.Q_p_Neubau_Jahr    ' EnEV 2014 maximaler Wert
        Steuerelement_WB_Label.Wert_zul_Altbau = VB_Allgemein.Bewertung.Q_p_Altbau_Jahr    ' EnEV 2014 maximaler Wert

        Steuerelement_WB_Label.Wert_EE = VB_Allgemein.Bewertung.Q_f_vorh_Jahr   ' Endenergiebedarf
        Steuerelement_WB_Label.Wert_PE = VB_Allgemein.Bewertung.Q_p_vorh_Jahr   ' Primärenergiebedarf

        ' Every listed law code sets EnEV to 1. An unlisted code leaves whatever value the control
        ' already held.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case 2.0    ' EnEV 2014
                Steuerelement_WB_Label.EnEV = 1
            Case 3.0    ' EnEV 2016
                Steuerelement_WB_Label.EnEV = 1
            Case 5.0    ' EnEV 2014 § 3c
                Steuerelement_WB_Label.EnEV = 1
            Case 6.0    ' EnEV 2016 § 3c
                Steuerelement_WB_Label.EnEV = 1
            Case 7.0    ' GEG 2020 WB § 3c
                Steuerelement_WB_Label.EnEV = 1

            Case 8.0    ' GEG 2020 
                Steuerelement_WB_Label.EnEV = 1
            Case 9.0    ' GEG 2023 WB § 3c
                Steuerelement_WB_Label.EnEV = 1

            Case 10.0    ' GEG 2023 
                Steuerelement_WB_Label.EnEV = 1
            Case 11.0    ' GEG 2024 WB § 3c
                Steuerelement_WB_Label.EnEV = 1

            Case 12.0    ' GEG 2024 
                Steuerelement_WB_Label.EnEV = 1
            Case 13.0    ' GModG 2026 WB § 3c
                Steuerelement_WB_Label.EnEV = 1

            Case 14.0    ' GModG 2026 
                Steuerelement_WB_Label.EnEV = 1
        End Select

        ' Jetzt Bild erstellen 
        Steuerelement_WB_Label.Aktualisieren()

    End Sub
    Private Sub Button_Energieklassen_WB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Energieklassen_WB.Click
        ' Modal: the form is blocked until the class overview is closed. A click on the label
        ' opens the same dialog.
        Form_Energieklassen_WB.ShowDialog()
    End Sub

    Private Sub Steuerelement_WB_Label_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Steuerelement_WB_Label.Click
        Form_Energieklassen_WB.ShowDialog()
    End Sub

    Public Sub Aktion_Skala_Energie_NWB()
        ' Hier soll geprüft werden ob aktuell WB oder NWB ausgewählt ist. Dann die Sichtbarkeit der verschiedenen Steuerelemente anpassen
        Steuerelement_WB_Label.Visible = False
        Button_Energieklassen_WB.Visible = False

    End Sub
    '****************************************************************************************Dateiliste
    Private Sub Dateiliste_ini()
        ' So muss in 01 und ini geschrieben werden, dass Datenblatt kopiert wird oder eine 00 oder eine 05 kopiert wird.
        On Error Resume Next
        Dim INI As Modul_INI
        Dim i, Dateinummer As Single
        INI = New Modul_INI(VB_Version.Datendatei)

        ' erst Array aufbauen
        Dim Dateiliste(10) As String
        For i = 1 To 10
            Dateiliste(CInt(i)) = INI.ReadString("Datei", "File_" + CStr(i), "")
        Next i

        ' jetzt neuen Eintrag schreiben
        INI.Write("Datei", "File_1", VB_Allgemein.Dateiname)

        ' jetzt neuer Eintrag und Überspringen des alten Eintrags
        Dateinummer = 2
        ' Only entries 1 to 9 are copied, so Dateinummer can reach at most 10 and never writes
        ' past File_10. Empty entries are copied as they are.
        For i = 1 To 9
            If Dateiliste(CInt(i)) = VB_Allgemein.Dateiname Then
                ' nichts tun
            Else
                INI.Write("Datei", "File_" + CStr(Dateinummer), Dateiliste(CInt(i)))
                Dateinummer = Dateinummer + 1
            End If
        Next i

        Dateiliste_eintragen()
    End Sub
    Private Sub Dateiliste_eintragen()
        ' Dateiliste eintragen, bekannt sein muss die Objekte in der "UltraToolbarsManager1.Tools("Eintrag_Geladene_Dateien_1")"
        Dim INI As Modul_INI
        Dim i As Single

        INI = New Modul_INI(VB_Version.Datendatei)

        ' erst Array aufbauen
        Dim Dateiliste(10) As String
        ' Wahrscheinlich funktioniert es nicht mit der Index 0, deswegen 1 bis 10 verwenden.
        For i = 1 To 10
            Dateiliste(CInt(i)) = INI.ReadString("Datei", "File_" + CStr(i), "")
            If Dateiliste(CInt(i)) <> "" Then
                ' Toolbar tools Eintrag_Geladene_Dateien_1 to _10 must exist, since a missing key
                ' throws here. An empty INI entry hides its tool instead of showing a blank
                ' caption.
                UltraToolbarsManager1.Tools("Eintrag_Geladene_Dateien_" + CStr(i)).SharedProps.Visible = True
                UltraToolbarsManager1.Tools("Eintrag_Geladene_Dateien_" + CStr(i)).SharedProps.Caption = Dateiliste(CInt(i))
            Else
                UltraToolbarsManager1.Tools("Eintrag_Geladene_Dateien_" + CStr(i)).SharedProps.Visible = False
            End If
        Next i
    End Sub


End Class
