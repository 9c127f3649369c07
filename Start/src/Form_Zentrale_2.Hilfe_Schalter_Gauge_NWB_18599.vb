' Help-menu actions, calculation switches and the results gauge chart of the central MDI form. The
' help actions open the manual PDF that matches VB_Version.Typ through the shell, or show the
' version, licence, lock and info dialogs modally. The switch handlers write calculation settings
' into VB_Version or VB_Anzahl_Iteration before calling Alles_Berechnen, so the recalculation
' reads the new values; two of them do nothing until Laden_Fertig is set. The two gauge routines
' reset Chart1, load seven series from getGaugeData18599, and style and place them in a fixed
' vertical layout. They differ only in the legislation suffix and in how the title is chosen.
Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

    ' Hilfefunktionen --------------------------------------------------------------------------------------
    ' -*-------------------------------------------------------------------------------------------------*-
    ' Anfang Überschrift
    ' -*-------------------------------------------------------------------------------------------------*-
    Private Sub Aktion_Form_Handbuch()
        ' Only Typ 6 and 7 have a manual; any other Typ falls through the Select, so the method
        ' does nothing and shows no message.
        Select Case VB_Version.Typ
            Case 6

                ' The existence check comes first so that a missing file gets its own warning in
                ' the Else branch instead of reaching the Catch, whose message assumes a missing
                ' PDF reader.
                If IO.File.Exists(VB_Version.DatenPfadVorlagen & "\Dokumente" & "\" & "Handbuch_18599.pdf") Then
                    Try
                        ' A document path is passed instead of an executable, so the shell opens
                        ' it with the program associated with .pdf files; that is why any failure
                        ' here is treated as no reader being installed.
                        Dim myProcessStart As New ProcessStartInfo(VB_Version.DatenPfadVorlagen & "\Dokumente" & "\" & "Handbuch_18599.pdf")
                        myProcessStart.WindowStyle = ProcessWindowStyle.Normal
                        System.Diagnostics.Process.Start(myProcessStart)
                    Catch

                        ' Every exception from Process.Start ends here, whatever its cause, and
                        ' the user is offered the reader download page.
                        Dim Antwort As Windows.Forms.DialogResult = MessageBox.Show("Das Dokument konnte nicht geöffnet werden." & _
                                        " Der Adobe Reader ist auf ihrem Computer nicht installiert. Wollen Sie den Adobe Reader jetzt downloaden?", _
                                        My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                        If Antwort = Windows.Forms.DialogResult.Yes Then

                            Try
                                ' The URL is also opened through the shell, which starts the
                                ' default browser; if that fails, the user only gets an error
                                ' message and nothing is retried.
                                Dim myProcessStart As New ProcessStartInfo("http://www.adobe.de/products/acrobat/readstep2.html?type=distrib")
                                Diagnostics.Process.Start(myProcessStart)
                            Catch ex As Exception

                                MessageBox.Show("Die Adobe Webseite konnte nicht geöffnet werden." & _
                                                " (http://www.adobe.de/products/acrobat/readstep2.html)", _
                                                My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)

                            End Try

                        Else
                            Exit Sub
                        End If

                    End Try
                Else
                    MessageBox.Show("Die Datei -Handbuch_18599.pdf- konnte nicht gefunden werden.", _
                                    My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            ' Same flow as Typ 6, with the 4108 manual file name and its own not-found message.
            Case 7

                If IO.File.Exists(VB_Version.DatenPfadVorlagen & "\Dokumente" & "\" & "Handbuch_4108.pdf") Then
                    Try
                        Dim myProcessStart As New ProcessStartInfo(VB_Version.DatenPfadVorlagen & "\Dokumente" & "\" & "Handbuch_4108.pdf")
                        myProcessStart.WindowStyle = ProcessWindowStyle.Normal
                        System.Diagnostics.Process.Start(myProcessStart)
                    Catch

                        Dim Antwort As Windows.Forms.DialogResult = MessageBox.Show("Das Dokument konnte nicht geöffnet werden." & _
                                        " Der Adobe Reader ist auf ihrem Computer nicht installiert. Wollen Sie den Adobe Reader jetzt downloaden?", _
                                        My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                        If Antwort = Windows.Forms.DialogResult.Yes Then

                            Try
                                Dim myProcessStart As New ProcessStartInfo("http://www.adobe.de/products/acrobat/readstep2.html?type=distrib")
                                Diagnostics.Process.Start(myProcessStart)
                            Catch ex As Exception

                                MessageBox.Show("Die Adobe Webseite konnte nicht geöffnet werden." & _
                                                " (http://www.adobe.de/products/acrobat/readstep2.html)", _
                                                My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)

                            End Try

                        Else
                            Exit Sub
                        End If

                    End Try
                Else
                    MessageBox.Show("Die Datei -Handbuch_4108.pdf- konnte nicht gefunden werden.", _
                                    My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

        End Select

    End Sub
    Private Sub Aktion_Form_Versionsinfo()

        ' ShowDialog is modal, so the central form takes no input until the dialog is closed; the
        ' same holds for the licence, lock and info dialogs below.
        Form_Allgemeines_Versionsinfo.ShowDialog()

    End Sub
    Private Sub Aktion_Form_Testlizenz()

        Form_Testlizenz.ShowDialog()

    End Sub
    Private Sub Aktion_Form_Lock()

        Form_Lock.ShowDialog()

    End Sub
    Private Sub Aktion_Form_Info()

        ' bestimmte Hersteller erhalten ein eigenes Info-Formular
        Select Case VB_Version.Hersteller
            Case 16, 17, 18, 19
                Form_Allgemeines_Info_2.ShowDialog()
            ' Every Hersteller value outside 16 to 19, including 0, gets the standard info form.
            Case Else
                Form_Allgemeines_Info.ShowDialog()
        End Select

    End Sub
    Public Sub Alle_MDI_Formulare_Zentrale_Schliessen()

        ' alle MDI-Kindformulare Zentrale schließen
        If MdiChildren IsNot Nothing AndAlso MdiChildren.Length > 0 Then
            ' Each child runs its own closing logic. form_clear runs afterwards even when there
            ' were no children, so the Zentrale array is reset in every case.
            For Each ChildForm As Form In MdiChildren
                ChildForm.Close()
            Next
        End If
        ' löschen des Arrays "Zentrale"
        Call form_clear()

    End Sub
    Private Sub Menu_AlleFormulareBeenden_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Alle_MDI_Formulare_Zentrale_Schliessen()

    End Sub
    ' löschen von allen Dateien im Temp-Ordner
    Public Sub Alle_Dateien_Temp_Loeschen()

        Try
            ' Only files directly inside DatenPfadTemp\temp are read; subfolders and their
            ' contents are not touched.
            Dim di As New IO.DirectoryInfo(VB_Version.DatenPfadTemp & "\temp\")
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            Dim I As Integer

            ' Dateien im Temp-Ordner löschen
            For I = 0 To aryFi.Length - 1
                ' if Datei nicht "Thumbs.db" dann löschen
                If aryFi(I).Name <> "Thumbs.db" Then
                    ' Thumbs.db is skipped. The first file that cannot be deleted, or a missing
                    ' folder, raises an exception that ends the loop, so any later files stay; the
                    ' error is swallowed without a message.
                    FileSystem.Kill(aryFi(I).FullName)
                End If
            Next I

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Unlike the other two switches, this handler has no Laden_Fertig check, so a value change
    ''' during loading also sets Charttyp and starts a full calculation.
    ''' </summary>
    Private Sub SwitchButton_ValueChanged(sender As Object, e As EventArgs) Handles SwitchButton_EnEV_KfW.ValueChanged

        Try
            ' Switch off gives Charttyp 1 and switch on gives 0. The value is written before
            ' Alles_Berechnen so the recalculation uses the new chart type.
            If Not SwitchButton_EnEV_KfW.Value Then
                VB_Version.Charttyp = 1
            Else
                VB_Version.Charttyp = 0
            End If

            ' Berechnung durchführen
            Alles_Berechnen()

        Catch ex As Exception

        End Try

    End Sub
    Private Sub SwitchButton_Onlineberechnung_ValueChanged(sender As Object, e As EventArgs) Handles SwitchButton_Onlineberechnung.ValueChanged

        Try
            ' Switch beim Start nicht abarbeiten, erst wenn das Programm geladen ist
            If Laden_Fertig Then
                ' Switching off only clears the flag and does not recalculate; only switching on
                ' starts Alles_Berechnen.
                If Not SwitchButton_Onlineberechnung.Value Then
                    VB_Version.Onlineberechnung = False
                Else

                    VB_Version.Onlineberechnung = True
                    ' Berechnung durchführen
                    Alles_Berechnen()

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub SwitchButton_Iteration_ValueChanged(sender As Object, e As EventArgs) Handles SwitchButton_Iteration.ValueChanged

        Try
            If Laden_Fertig Then
                If Not SwitchButton_Iteration.Value Then

                    ' Off means 0 iterations and on means 10. Both states recalculate immediately
                    ' with the new count.
                    VB_Anzahl_Iteration = 0
                    ' Berechnung durchführen
                    Alles_Berechnen()
                Else
                    VB_Anzahl_Iteration = 10
                    ' Berechnung durchführen
                    Alles_Berechnen()
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns the width left for MDI content. With the first dock pane pinned, the chart width and
    ''' a 20 px margin are subtracted (form 1200, chart 600 gives 580); unpinned, only 30 px are
    ''' subtracted. If anything throws, the function returns the Single default 0.
    ''' </summary>
    Private Function MDI_Breite() As Single

        Try
            If UltraDockManager1.ControlPanes.Item(0).Pinned Then

                MDI_Breite = Me.Width - Me.Chart1.Width - 20

            Else
                MDI_Breite = Me.Width - 30
            End If
        Catch ex As Exception

        End Try

    End Function
    ' Gauge erstellen (Ergebnisse NWB)
    Sub Aktion_Gauge_Ergebnisse_NWB_18599_2014_2016()

        ' The height of 500 is overridden by the Size of 600 x 480 set a few lines later, so the
        ' chart ends up 480 px high.
        Me.Chart1.Height = 500
        Me.Chart1.TempDirectory = "temp"
        Me.Chart1.Debug = True
        Me.Chart1.LegendBox.Visible = False

        Me.Chart1.Background.Color = Color.AliceBlue

        ' Set the chart type to gauge.
        Me.Chart1.Type = dotnetCHARTING.WinForms.ChartType.Gauges

        Me.Chart1.Size = New Size(600, 480)
        Me.Chart1.Use3D = True
        Me.Chart1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Four
        Me.Chart1.Margin = 2
        Me.Chart1.DefaultSeries.Background.Color = Color.White

        Me.Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        Me.Chart1.DefaultElement.SmartLabel.Alignment = dotnetCHARTING.WinForms.LabelAlignment.ContourRadial
        Me.Chart1.DefaultElement.SmartLabel.Color = Color.Black


        ' Titlebox anpassen
        Me.Chart1.TitleBox.Visible = True
        Me.Chart1.TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.FullBottom
        Me.Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Me.Chart1.TitleBox.Label.Color = Color.Black
        Me.Chart1.TitleBox.Background.Color = Color.AliceBlue
        Me.Chart1.TitleBox.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Cut
        Me.Chart1.TitleBox.CornerTopRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        Me.Chart1.TitleBox.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Three

        ' alles im Chart löschen
        Me.Chart1.SeriesCollection.Clear()


        ' Energiegesetzgebung 5 and 6 add an EnEV year; any other value leaves the suffix empty,
        ' so the title shows only the model wording.
        Dim ENEV_JAHR As String = ""
        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 5 : ENEV_JAHR = " (EnEV 2014)"
            Case 6 : ENEV_JAHR = " (EnEV 2016)"
        End Select

        ' Chart-Überschrift
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
            ' Berechnungsart 1 selects the single-zone wording; every other value gets the
            ' multi-zone text.
            Me.Chart1.Title = MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell) & ENEV_JAHR
        Else
            Me.Chart1.Title = MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ENEV_JAHR
        End If

        'Übergabe-Variable für Diagramm-Daten
        Dim oSC As dotnetCHARTING.WinForms.SeriesCollection = New dotnetCHARTING.WinForms.SeriesCollection

        ' Array mit Rückgabewerten
        oSC = getGaugeData18599()


        ' getGaugeData18599 must return at least seven series, because indices 0 to 6 are used
        ' directly and this Sub has no Try, so a shorter collection throws to the caller. Indices
        ' 0, 2 and 4 become thermometers with 12 pt labels. Indices 1, 3 and 5 become named
        ' cylinders with 8 pt labels and shown values. Index 6 is the CO2 cylinder.
        oSC(0).YAxis = New dotnetCHARTING.WinForms.Axis()
        ' Assigning a new Axis gives this gauge its own format and interval, separate from the
        ' other series.
        oSC(0).YAxis.FormatString = "0.0"
        oSC(0).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        oSC(0).GaugeType = dotnetCHARTING.WinForms.GaugeType.Thermometer_Fill


        oSC(1).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(1).YAxis.FormatString = "0.0"
        oSC(1).DefaultElement.ShowValue = True

        ' The cases are tested in order, so exactly 100 takes the first branch. Up to 200 the tick
        ' interval is 50, and above it 100: 150 % ticks every 50, 250 % every 100.
        Select Case VB_Allgemein.Bewertung.Q_p_Prozent
            Case Is <= 100 : oSC(1).YAxis.Interval = 50
            Case 100 To 200 : oSC(1).YAxis.Interval = 50
            Case Is > 200 : oSC(1).YAxis.Interval = 100
        End Select

        oSC(1).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        oSC(1).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) & " [kWh/m²a]"
        oSC(1).GaugeType = dotnetCHARTING.WinForms.GaugeType.Cylinder_Fill


        oSC(2).YAxis = New dotnetCHARTING.WinForms.Axis()
        ' Thermometers 2 and 4 show three decimals, the remaining gauges one, and the CO2 gauge
        ' none.
        oSC(2).YAxis.FormatString = "0.000"
        oSC(2).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        oSC(2).GaugeType = dotnetCHARTING.WinForms.GaugeType.Thermometer_Fill

        oSC(3).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(3).YAxis.FormatString = "0.0"
        oSC(3).DefaultElement.ShowValue = True

        Select Case VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Prozent
            Case Is <= 100 : oSC(3).YAxis.Interval = 50
            Case 100 To 200 : oSC(3).YAxis.Interval = 50
            Case Is > 200 : oSC(3).YAxis.Interval = 100
        End Select

        oSC(3).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        oSC(3).Name = "mittl. U-Wert Opak"
        oSC(3).GaugeType = dotnetCHARTING.WinForms.GaugeType.Cylinder_Fill


        oSC(4).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(4).YAxis.FormatString = "0.000"
        oSC(4).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        oSC(4).GaugeType = dotnetCHARTING.WinForms.GaugeType.Thermometer_Fill

        oSC(5).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(5).YAxis.FormatString = "0.0"
        oSC(5).DefaultElement.ShowValue = True

        Select Case VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Prozent
            Case Is <= 100 : oSC(5).YAxis.Interval = 50
            Case 100 To 200 : oSC(5).YAxis.Interval = 50
            Case Is > 200 : oSC(5).YAxis.Interval = 100
        End Select

        oSC(5).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        oSC(5).Name = "mittl. U-Wert Transp."
        oSC(5).GaugeType = dotnetCHARTING.WinForms.GaugeType.Cylinder_Fill


        oSC(6).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(6).YAxis.FormatString = "0"
        oSC(6).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        oSC(6).Name = "CO2 [kg/(m²a)]"
        oSC(6).GaugeType = dotnetCHARTING.WinForms.GaugeType.Cylinder_Fill

        ' Every box has x 20 and width 190. Each thermometer (50 high) sits directly on top of its
        ' cylinder (40 high): 50–100 with 100–140, 170–220 with 220–260, and 290–340 with 340–380,
        ' leaving 30 px between pairs. CO2 stands alone at 410–450, inside the 480 px chart
        ' height.
        oSC(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
        oSC(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)
        oSC(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)
        oSC(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)
        oSC(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 50)
        oSC(5).GaugeBorderBox.Position = New Rectangle(20, 340, 190, 40)
        oSC(6).GaugeBorderBox.Position = New Rectangle(20, 410, 190, 40)

        ' hinzufügen der Gauge in die Collection
        Me.Chart1.SeriesCollection.Add(oSC)
        ' The chart is made visible only after the new series are in place.
        Me.Chart1.Visible = True


    End Sub
    ' Gauge erstellen (Ergebnisse NWB)
    Sub Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025()

        ' The chart setup repeats the 2014/2016 routine step for step; only the legislation suffix
        ' and the title selection differ.
        Me.Chart1.Height = 500
        Me.Chart1.TempDirectory = "temp"
        Me.Chart1.Debug = True
        Me.Chart1.LegendBox.Visible = False

        Me.Chart1.Background.Color = Color.AliceBlue

        ' Set the chart type to gauge.
        Me.Chart1.Type = dotnetCHARTING.WinForms.ChartType.Gauges

        Me.Chart1.Size = New Size(600, 480)
        Me.Chart1.Use3D = True
        Me.Chart1.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Four
        Me.Chart1.Margin = 2
        Me.Chart1.DefaultSeries.Background.Color = Color.White

        Me.Chart1.DefaultSeries.GaugeBorderBox.Padding = 5
        Me.Chart1.DefaultElement.SmartLabel.Alignment = dotnetCHARTING.WinForms.LabelAlignment.ContourRadial
        Me.Chart1.DefaultElement.SmartLabel.Color = Color.Black


        ' Titlebox anpassen
        Me.Chart1.TitleBox.Visible = True
        Me.Chart1.TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.FullBottom
        Me.Chart1.TitleBox.Label.Alignment = StringAlignment.Center
        Me.Chart1.TitleBox.Label.Color = Color.Black
        Me.Chart1.TitleBox.Background.Color = Color.AliceBlue
        Me.Chart1.TitleBox.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Cut
        Me.Chart1.TitleBox.CornerTopRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        Me.Chart1.TitleBox.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Three

        ' alles im Chart löschen
        Me.Chart1.SeriesCollection.Clear()


        Dim ENEV_JAHR As String = ""
        ' Only GEG codes 8, 10, 12 and 14 get a suffix; any other value, including the EnEV codes
        ' 5 and 6, leaves it empty.
        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 8 : ENEV_JAHR = " (GEG 2020)"
            Case 10 : ENEV_JAHR = " (GEG 2023)"
            Case 12 : ENEV_JAHR = " (GEG 2024)"
            Case 14 : ENEV_JAHR = " (GEG 2025)"
        End Select

        ' Chart-Überschrift
        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            ' Only Berechnungsart 0 and 1 set a title. Any other value keeps whatever title Chart1
            ' already had, whereas the 2014/2016 routine uses multi-zone wording for every value
            ' except 1.
            Case 0 : Me.Chart1.Title = MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ENEV_JAHR
            Case 1 : Me.Chart1.Title = MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell) & ENEV_JAHR
        End Select

        'Übergabe-Variable für Diagramm-Daten
        Dim oSC As dotnetCHARTING.WinForms.SeriesCollection = New dotnetCHARTING.WinForms.SeriesCollection

        ' Array mit Rückgabewerten
        oSC = getGaugeData18599()


        ' The same seven-series precondition holds here: indices 0 to 6 are read without a check.
        oSC(0).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(0).YAxis.FormatString = "0.0"
        oSC(0).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        oSC(0).GaugeType = dotnetCHARTING.WinForms.GaugeType.Thermometer_Fill


        oSC(1).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(1).YAxis.FormatString = "0.0"
        oSC(1).DefaultElement.ShowValue = True

        ' Same tick rule as the older routine: up to 200 % the interval is 50, above 200 % it is
        ' 100.
        Select Case VB_Allgemein.Bewertung.Q_p_Prozent
            Case Is <= 100 : oSC(1).YAxis.Interval = 50
            Case 100 To 200 : oSC(1).YAxis.Interval = 50
            Case Is > 200 : oSC(1).YAxis.Interval = 100
        End Select

        oSC(1).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        oSC(1).Name = MySprache(My.Settings.Beschriftung_Primaerenergie) & " [kWh/m²a]"
        oSC(1).GaugeType = dotnetCHARTING.WinForms.GaugeType.Cylinder_Fill


        oSC(2).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(2).YAxis.FormatString = "0.000"
        oSC(2).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        oSC(2).GaugeType = dotnetCHARTING.WinForms.GaugeType.Thermometer_Fill

        oSC(3).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(3).YAxis.FormatString = "0.0"
        oSC(3).DefaultElement.ShowValue = True

        Select Case VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_Prozent
            Case Is <= 100 : oSC(3).YAxis.Interval = 50
            Case 100 To 200 : oSC(3).YAxis.Interval = 50
            Case Is > 200 : oSC(3).YAxis.Interval = 100
        End Select

        oSC(3).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        oSC(3).Name = "mittl. U-Wert Opak"
        oSC(3).GaugeType = dotnetCHARTING.WinForms.GaugeType.Cylinder_Fill


        oSC(4).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(4).YAxis.FormatString = "0.000"
        oSC(4).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        oSC(4).GaugeType = dotnetCHARTING.WinForms.GaugeType.Thermometer_Fill

        oSC(5).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(5).YAxis.FormatString = "0.0"
        oSC(5).DefaultElement.ShowValue = True

        Select Case VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_Prozent
            Case Is <= 100 : oSC(5).YAxis.Interval = 50
            Case 100 To 200 : oSC(5).YAxis.Interval = 50
            Case Is > 200 : oSC(5).YAxis.Interval = 100
        End Select

        oSC(5).DefaultElement.SmartLabel.Font = New Font("Arial", 8)
        oSC(5).Name = "mittl. U-Wert Transp."
        oSC(5).GaugeType = dotnetCHARTING.WinForms.GaugeType.Cylinder_Fill


        oSC(6).YAxis = New dotnetCHARTING.WinForms.Axis()
        oSC(6).YAxis.FormatString = "0"
        oSC(6).DefaultElement.SmartLabel.Font = New Font("Arial", 12)
        oSC(6).Name = "CO2 [kg/(m²a)]"
        oSC(6).GaugeType = dotnetCHARTING.WinForms.GaugeType.Cylinder_Fill

        ' Same stacked layout as the older routine, with the thermometer and cylinder pairs 30 px
        ' apart and CO2 at the bottom.
        oSC(0).GaugeBorderBox.Position = New Rectangle(20, 50, 190, 50)
        oSC(1).GaugeBorderBox.Position = New Rectangle(20, 100, 190, 40)
        oSC(2).GaugeBorderBox.Position = New Rectangle(20, 170, 190, 50)
        oSC(3).GaugeBorderBox.Position = New Rectangle(20, 220, 190, 40)
        oSC(4).GaugeBorderBox.Position = New Rectangle(20, 290, 190, 50)
        oSC(5).GaugeBorderBox.Position = New Rectangle(20, 340, 190, 40)
        oSC(6).GaugeBorderBox.Position = New Rectangle(20, 410, 190, 40)

        ' hinzufügen der Gauge in die Collection
        Me.Chart1.SeriesCollection.Add(oSC)
        ' Visibility is set last, after the styled series have been added.
        Me.Chart1.Visible = True


    End Sub


End Class
