' Shows the calculation results of a residential building project in tabbed list views, charts and
' a KfW graphic. The constructor styles the controls from VB_Version.Optik and sets every tab and
' group caption through MySprache. Each activation or focus event starts Timer1. Its first tick
' stops the timer, recalculates, rebuilds the list view layout and fills it. Depending on
' VB_Allgemein.Wohnbau.Gebaeudetyp, it then either hides the Auswertung tab or draws three charts
' and refreshes the KfW graphic. Button_OK recalculates once more and closes the form.
Partial Public Class Form_Projekt_4108_WB_Ergebnisse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first, because every styling and caption call below works on
    ''' controls it creates.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        Call FormHintergrundFarbe(VB_Version.Optik, Me)
        Call TabStyle(VB_Version.Optik, UltraTabControl)
        Call TabStyle(VB_Version.Optik, UltraTabControl_Projekt)
        Call GroupBoxStyle(VB_Version.Optik, Group_Berechnungsergebnisse)
        Call GroupBoxStyle(VB_Version.Optik, Group_Projekt)

        ' Tab captions are set by index, so the tab order in the designer must match: 0 is the
        ' results tab and 1 is the evaluation tab.
        UltraTabControl.Tabs.Item(0).Text = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)
        UltraTabControl.Tabs.Item(1).Text = MySprache(My.Settings.Beschriftung_Auswertung)

        UltraTabControl_Projekt.Tabs.Item(0).Text = MySprache(My.Settings.Beschriftung_Primaerenergie)
        UltraTabControl_Projekt.Tabs.Item(1).Text = MySprache(My.Settings.Beschriftung_Endenergie)
        UltraTabControl_Projekt.Tabs.Item(2).Text = MySprache(My.Settings.Beschriftung_Energietraeger)
        ' Tabs 3 and 4 join two translated labels with a single space, so both monthly balance
        ' tabs share the first word.
        UltraTabControl_Projekt.Tabs.Item(3).Text = MySprache(My.Settings.Beschriftung_Monatsbilanz) + " " + MySprache(My.Settings.Beschriftung_Projekt)
        UltraTabControl_Projekt.Tabs.Item(4).Text = MySprache(My.Settings.Beschriftung_Monatsbilanz) + " " + MySprache(My.Settings.Beschriftung_Referenzgebaeude)
        UltraTabControl_Projekt.Tabs.Item(5).Text = MySprache(My.Settings.Beschriftung_KfW_Effizienzgebaeude)


        Group_Berechnungsergebnisse.Text = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)
        Group_Projekt.Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
        ' Group_EE and Group_ET get the same caption as Group_Projekt.
        Group_EE.Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
        Group_ET.Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)

    End Sub

    ''' <summary>
    ''' Both Activated and GotFocus restart the timer. The work therefore runs each time the form
    ''' comes to the front, but only once the message loop delivers the tick, not inside the event
    ''' handler.
    ''' </summary>
    Private Sub Form_Projekt_4108_WB_Ergebnisse_GotFocus(sender As System.Object, e As System.EventArgs) Handles Me.Activated, MyBase.GotFocus

        Timer1.Start()

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        Dim Chart_Hoechstwert As Single

        ' The timer is stopped before anything else so the work runs once per activation;
        ' otherwise recalculation and chart drawing would repeat at every interval.
        Timer1.Stop()

        '27.10.2022
        Call Alles_Berechnen()
        ' Two consecutive Alles_Berechnen passes run before any value is read for display.
        Call Alles_Berechnen()

        ' Only 3 and 4 get their own branches; every other value, including 0, takes the full
        ' evaluation path.
        Select Case VB_Allgemein.Wohnbau.Gebaeudetyp
            Case 3      '4108_WB_Anbau

                ' The tab is found by its key string, which must match the key set in the
                ' designer.
                UltraTabControl.Tabs("Auswertung").Visible = False

                Call ListView_Tabellen_Abmessung()
                Call ListView_Ergebnisse_Anbau_fuellen()
            Case 4      '4108_WB_Bauteile

                UltraTabControl.Tabs("Auswertung").Visible = False

                Call ListView_Tabellen_Abmessung()
                Call ListView_Ergebnisse_Bauteilverfahren_fuellen()
            Case Else

                '6.5.3
                UltraTabControl.Tabs("Auswertung").Visible = True
                ' These two tabs are made visible here, and no branch in this method hides them
                ' again.
                UltraTabControl_Projekt.Tabs("Monatsbilanz_Referenz").Visible = True
                UltraTabControl_Projekt.Tabs("EE").Visible = True

                Call ListView_Tabellen_Abmessung()
                Call ListView_Ergebnisse_fuellen()

                ' Bildnummer is raised once per tick, so all three charts drawn in this pass
                ' receive the same number.
                VB_Version.Bildnummer += 1
                ' The maximum is computed once and passed unchanged to all three chart routines,
                ' together with the same 900 by 350 size.
                Chart_Hoechstwert = Berechnung_Hoechstwert_WB_4108()

                Call Chart_Projekt_Primaerenergie_4108_zeichnen(Chart_PE, VB_Version.Bildnummer, Chart_Hoechstwert, 900, 350)
                Call Chart_Projekt_Endenergie_4108_zeichnen(Chart_EE, VB_Version.Bildnummer, Chart_Hoechstwert, 900, 350)
                Call Chart_Projekt_Energietraeger_4108_zeichnen(Chart_ET, VB_Version.Bildnummer, Chart_Hoechstwert, 900, 350)

                ' The KfW graphic is only refreshed in this branch, where the Auswertung tab is
                ' visible.
                Auswertung_KfW_Grafik()

        End Select

    End Sub

    Private Sub Button_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click

        '15.2.2023
        Call Alles_Berechnen()


        ' One more Alles_Berechnen pass runs just before the form closes.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies six values from VB_Allgemein into the Grafik_KfW_WB_4108 control and only then calls
    ''' Grafik_Aktualisieren, so the refresh sees the new values.
    ''' </summary>
    Private Sub Auswertung_KfW_Grafik()

        '11.10.2022
        With Grafik_KfW_WB_4108
            ' Both values are passed to the control as integers via CInt.
            .Art = CInt(VB_Allgemein.Wohnbau.Anlass_der_Berechnung)
            .EnEV = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
            .Wert_PE_vorh = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
            .Wert_PE_zul = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            .Wert_HT_vorh = VB_Allgemein.Bewertung.KfW.HT_vorh
            .Wert_HT_zul = VB_Allgemein.Bewertung.KfW.HT_zul

            .Grafik_Aktualisieren()
        End With

    End Sub

    ''' <summary>
    ''' Sets fonts, columns and groups for the three list views. Every branch of Timer1_Tick calls
    ''' it before a fill routine, so the columns are rebuilt on each activation.
    ''' </summary>
    Private Sub ListView_Tabellen_Abmessung()

        ' Two new fonts are created on every call.
        Dim Font_Listview_8 As New System.Drawing.Font("Arial", 8)
        Dim Font_Listview_9 As New System.Drawing.Font("Arial", 9)

        '17.04.2023
        With ListView_Monatsbilanz_Projekt
            ' The width limit is inclusive: an MDI width of 1000 gives the 8 point font, and 1001
            ' gives 9 points.
            If VB_Version.MDI_Breite <= 1000 Then
                .Font = Font_Listview_8
            Else
                .Font = Font_Listview_9
            End If
        End With

        With ListView_Monatsbilanz_Referenz
            If VB_Version.MDI_Breite <= 1000 Then
                .Font = Font_Listview_8
            Else
                .Font = Font_Listview_9
            End If
        End With

        With ListView_Ergebnisse
            With .Columns
                .Clear()
                ' The first column takes the rest of the list view width after the two fixed
                ' columns (200 + 120 = 320) and a further 30. For example, a width of 900 gives
                ' 550.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), (ListView_Ergebnisse.Width - 320 - 30), HorizontalAlignment.Left)
                .Add("Wert", 200, HorizontalAlignment.Right)
                .Add("Einheit", 120, HorizontalAlignment.Left)
            End With
            With .Groups
                .Clear()
                ' All six groups share the key "Key1", so they can only be told apart by their
                ' position in the order added here.
                .Add("Key1", MySprache(My.Settings.Beschriftung_Projekt))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Referenz))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Bewertung))
                .Add("Key1", MySprache(My.Settings.Beschriftung_KfW_Effizienzgebaeude))
                .Add("Key1", MySprache(My.Settings.Beschriftung_EE_Klassen))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Randbedingungen))
            End With
        End With

        '25.9.2017
        With ListView_Monatsbilanz_Projekt
            With .Columns
                .Clear()
                ' The label column fills what is left after thirteen 60-pixel columns (780) and
                ' 110 more. For example, an MDI width of 1200 gives 310, for 1090 in total.
                .Add("", CInt(VB_Version.MDI_Breite - 890), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Jahr), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jan), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Feb), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Apr), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Mai), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jun), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jul), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Aug), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Sep), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Okt), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Nov), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Dez), 60, HorizontalAlignment.Right)
            End With
            With .Groups
                .Clear()
                ' The same seven groups, in the same order, are also used for the reference list
                ' view below.
                .Add("Key1", MySprache(My.Settings.Beschriftung_Verluste))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Gesamtverluste))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Gewinne))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Gesamtgewinne))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Gewinn_Verlustverhaeltnis))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Ausnutzungsgrad))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Heizwaermebedarf))
            End With
        End With

        '25.9.2017
        With ListView_Monatsbilanz_Referenz
            With .Columns
                .Clear()
                ' The reference table gets exactly the same column layout as the project table, so
                ' both monthly balances line up.
                .Add("", CInt(VB_Version.MDI_Breite - 890), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Jahr), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jan), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Feb), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Apr), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Mai), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jun), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Jul), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Aug), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Sep), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Okt), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Nov), 60, HorizontalAlignment.Right)
                .Add(MySprache(My.Settings.Beschriftung_Dez), 60, HorizontalAlignment.Right)
            End With

            With .Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Verluste))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Gesamtverluste))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Gewinne))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Gesamtgewinne))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Gewinn_Verlustverhaeltnis))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Ausnutzungsgrad))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Heizwaermebedarf))
            End With
        End With

    End Sub


End Class
