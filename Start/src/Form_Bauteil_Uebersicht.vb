' Shows the heat-loss contribution of each building component category, both as a grouped list and
' as a 3D chart of the FxUA totals. When the form loads, activates or gets focus, the chart is
' drawn at once from the current results and Timer1 is started. Timer1 then recalculates, rebuilds
' the list columns, groups and rows, and starts Timer2, which redraws the chart with the new
' totals. Each component row comes from the per-category VB_BT_* arrays, while the chart and the
' "Gesamt" rows read the totals in VB_Allgemein.BauteilErgebnisse, so those totals must be current
' before either is filled.
Imports dotnetCHARTING.WinForms

Public Class Form_Bauteil_Uebersicht

#Region " Declarations "

    ''' <summary>
    ''' Bold font for the "Gesamt" rows; each of those rows keeps a reference to it, so it is
    ''' disposed only when the form itself is disposed.
    ''' </summary>
    Private ReadOnly Font_Gesamt As New Font("Arial", 10, FontStyle.Bold)

#End Region

#Region " Start/End "

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Forms,Hintergrundfarbe setzen
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        'Style des Tabs ändern
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)

        ' The first tab caption is translated through MySprache from the stored label key rather
        ' than taken from the designer.
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Bauteile)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    ''' <summary>
    ''' Load, Activated and GotFocus share this handler, so it can run several times in a row; each
    ''' call redraws the chart and restarts Timer1.
    ''' </summary>
    Private Sub Form_Bauteil_Uebersicht_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus _
    , MyBase.Activated, MyBase.Load
        ' This first drawing uses whatever totals already exist; the chart is updated again after
        ' Timer1 has recalculated them.
        Chart_fuellen()
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first makes the timer fire only once per start, so the recalculation below does
        ' not repeat on every interval.
        Timer1.Stop()

        ' Recalculation must come before the list is filled, because the "Gesamt" rows read the
        ' totals it produces.
        Alles_Berechnen()

        ' Columns and groups are rebuilt before the rows, since every row is assigned to a group
        ' by its index and that group must already exist.
        ListView_Tabellen_Abmessung()

        ListView_Bauteile_fuellen()
        ' The chart is refreshed from a second one-shot timer so that it reflects the totals just
        ' recalculated.
        Timer2.Start()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Chart_fuellen()
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        ' Results are recalculated once more before closing, so that values changed while the form
        ' was open are kept in the shared totals.
        Alles_Berechnen()
        Close()
    End Sub

    Private Sub Form_Bauteil_Uebersicht_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Font_Gesamt.Dispose()
    End Sub

#End Region

#Region " Listview Bauteile "

    ''' <summary>
    ''' Rebuilds the five columns and the nine category groups; the group order here fixes the
    ''' indices 0 to 8 that ListView_Bauteile_fuellen passes as Key.
    ''' </summary>
    Private Sub ListView_Tabellen_Abmessung()

        With ListView_Bauteile

            With .Columns
                .Clear()
                ' The name column takes the width left over after the four 120-pixel value columns
                ' and a 30-pixel margin; for example, a list 800 pixels wide gives 800 - 480 - 30
                ' = 290.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), ListView_Bauteile.Width - 480 - 30, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 120, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_UWert), 120, HorizontalAlignment.Center)
                .Add("Fx", 120, HorizontalAlignment.Center)
                .Add("FxUA", 120, HorizontalAlignment.Center)
            End With

            With .Groups
                .Clear()
                .Add("Key1", MySprache(My.Settings.Beschriftung_Wand))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Fenster))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Sohle))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Decke))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Dach))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Dachfenster))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Abseitenwand))
                .Add("Key1", MySprache(My.Settings.Beschriftung_Kellerbauteil))
                .Add("Key1", MySprache(My.Settings.Beschriftung_TWD))
            End With

        End With


    End Sub
    ''' <summary>
    ''' Fills the list category by category: first one row per named component, then a bold total
    ''' row taken from BauteilErgebnisse. Each block uses Key as the index of its group, from 0 for
    ''' walls to 7 for basement components.
    ''' </summary>
    Private Sub ListView_Bauteile_fuellen()

        ' BeginUpdate and EndUpdate wrap the whole refill, so the list is redrawn only once at the
        ' end.
        ListView_Bauteile.BeginUpdate()

        'Items Löschen
        For Each i As ListViewItem In ListView_Bauteile.Items.Cast(Of ListViewItem)().ToArray()
            ' The items are copied to an array first, because removing them while walking the live
            ' Items collection would break its enumerator.
            i.Remove()
        Next i


        Dim Key As Single = 0

        'Wand
        For a As Single = 1 To VB_Anzahl_BT_Wand

            With VB_BT_Wand(a)

                If .Bezeichnung <> "" Then

                    ' For opaque components the displayed area is the net area; for example,
                    ' Flaeche 20 with Abzugsflaeche 4.5 is shown as 15.50.
                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(.Bezeichnung, (.Flaeche - .Abzugsflaeche), .UWert, .FX, .FXUA, Key))

                End If

            End With

        Next a
        With VB_Allgemein.BauteilErgebnisse.Wand
            ' A total row appears only when the category's total area is not zero, so an empty
            ' category shows no "Gesamt" line.
            If .Flaeche <> 0 Then
                ListView_Bauteile.Items.Add(ListViewItem_Bauteile_Gesamt("Gesamt", .Flaeche, .FXUA, Key))
            End If
        End With

        'Fenster
        Key = 1
        For a As Single = 1 To VB_Anzahl_BT_Fenster

            With VB_BT_Fenster(a)

                If .Bezeichnung <> "" Then

                    ' Windows use their gross area and UWert_Gesamt, with no deduction, unlike the
                    ' opaque categories.
                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(.Bezeichnung, (.Flaeche), .UWert_Gesamt, .FX, .FXUA, Key))

                End If

            End With

        Next a
        With VB_Allgemein.BauteilErgebnisse.Fenster
            If .Flaeche <> 0 Then
                ListView_Bauteile.Items.Add(ListViewItem_Bauteile_Gesamt("Gesamt", .Flaeche, .FXUA, Key))
            End If
        End With

        'Sohle
        Key = 2
        For a As Single = 1 To VB_Anzahl_BT_Sohle

            With VB_BT_Sohle(a)

                If .Bezeichnung <> "" Then

                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(.Bezeichnung, (.Flaeche - .Abzugsflaeche), .UWert, .FX, .FXUA, Key))

                End If

            End With

        Next a
        With VB_Allgemein.BauteilErgebnisse.Sohle
            If .Flaeche <> 0 Then
                ListView_Bauteile.Items.Add(ListViewItem_Bauteile_Gesamt("Gesamt", .Flaeche, .FXUA, Key))
            End If
        End With

        'Decke
        Key = 3
        For a As Single = 1 To VB_Anzahl_BT_Decke

            With VB_BT_Decke(a)

                If .Bezeichnung <> "" Then
                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(.Bezeichnung, (.Flaeche - .Abzugsflaeche), .UWert, .FX, .FXUA, Key))

                End If

            End With

        Next a
        With VB_Allgemein.BauteilErgebnisse.Decke
            If .Flaeche <> 0 Then
                ListView_Bauteile.Items.Add(ListViewItem_Bauteile_Gesamt("Gesamt", .Flaeche, .FXUA, Key))
            End If
        End With

        'Dach
        Key = 4
        For a As Single = 1 To VB_Anzahl_BT_Dach

            With VB_BT_Dach(a)

                If .Bezeichnung <> "" Then
                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(.Bezeichnung, (.Flaeche - .Abzugsflaeche), .UWert, .FX, .FXUA, Key))

                End If

            End With

        Next a
        With VB_Allgemein.BauteilErgebnisse.Dach
            If .Flaeche <> 0 Then
                ListView_Bauteile.Items.Add(ListViewItem_Bauteile_Gesamt("Gesamt", .Flaeche, .FXUA, Key))
            End If
        End With

        'Dachfenster
        Key = 5
        For a As Single = 1 To VB_Anzahl_BT_Dachfenster

            With VB_BT_Dachfenster(a)

                If .Bezeichnung <> "" Then
                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(.Bezeichnung, (.Flaeche), .UWert_Gesamt, .FX, .FXUA, Key))

                End If

            End With

        Next a
        With VB_Allgemein.BauteilErgebnisse.Dachfenster
            If .Flaeche <> 0 Then
                ListView_Bauteile.Items.Add(ListViewItem_Bauteile_Gesamt("Gesamt", .Flaeche, .FXUA, Key))
            End If
        End With

        'Abseitenwand
        Key = 6
        For a As Single = 1 To VB_Anzahl_BT_Abseite

            With VB_BT_Abseite(a)

                If .Bezeichnung <> "" Then
                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(.Bezeichnung, (.Flaeche - .Abzugsflaeche), .UWert, .FX, .FXUA, Key))

                End If

            End With

        Next a
        With VB_Allgemein.BauteilErgebnisse.Abseite
            If .Flaeche <> 0 Then
                ListView_Bauteile.Items.Add(ListViewItem_Bauteile_Gesamt("Gesamt", .Flaeche, .FXUA, Key))
            End If
        End With
        'Kellerbauteil
        Key = 7
        For a As Single = 1 To VB_Anzahl_BT_Keller

            With VB_BT_Keller(a)

                If .Bezeichnung <> "" Then

                    ListView_Bauteile.Items.Add(ListViewItem_Bauteile(.Bezeichnung, (.Flaeche - .Abzugsflaeche), .UWert, .FX, .FXUA, Key))

                End If

            End With

        Next a
        With VB_Allgemein.BauteilErgebnisse.Keller
            If .Flaeche <> 0 Then
                ListView_Bauteile.Items.Add(ListViewItem_Bauteile_Gesamt("Gesamt", .Flaeche, .FXUA, Key))
            End If
        End With

        ListView_Bauteile.EndUpdate()

    End Sub

    ''' <summary>
    ''' Builds one component row: the name, then area, U-value, Fx and FxUA, each formatted by
    ''' FormatNumber with two decimals in the current culture, so 12.345 shows as 12.35 with the
    ''' local separators.
    ''' </summary>
    Public Function ListViewItem_Bauteile(ByVal Text As String, ByVal Flaeche As Single, ByVal UWert As Single, ByVal Fx As Single, ByVal FxUA As Single, ByVal Gruppe As Integer) As ListViewItem

        Dim Eintrag As New ListViewItem

        Eintrag.Text = Text
        'gesamtFläche
        With Eintrag.SubItems

            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(UWert, 2))
            .Add(FormatNumber(Fx, 2))
            .Add(FormatNumber(FxUA, 2))

        End With
        Eintrag.Tag = Tag
        ' Gruppe must be a valid index into the groups created in ListView_Tabellen_Abmessung.
        Eintrag.Group = ListView_Bauteile.Groups(Gruppe)
        Return Eintrag
    End Function


    ''' <summary>
    ''' Builds the bold total row for one category, which has only an area and an FxUA total.
    ''' </summary>
    Public Function ListViewItem_Bauteile_Gesamt(ByVal Text As String, ByVal Flaeche As Single, ByVal FxUA As Single, ByVal Gruppe As Integer) As ListViewItem

        Dim Eintrag As New ListViewItem

        Eintrag.Text = Text
        'gesamtFläche
        With Eintrag.SubItems

            .Add(FormatNumber(Flaeche, 2))
            'Keine Werte Vorhanden
            .Add("")
            .Add("")
            .Add(FormatNumber(FxUA, 2))

        End With
        Eintrag.Font = Font_Gesamt
        Eintrag.Tag = Tag
        Eintrag.Group = ListView_Bauteile.Groups(Gruppe)
        Return Eintrag
    End Function


    ''' <summary>
    ''' Füllen des Chartes
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Chart_fuellen()

        With Chart_Bauteile
            .Title = MySprache(My.Settings.Beschriftung_Bauteiluebersicht)
            .TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.Bottom
            .TitleBox.Label.Color = Color.Black
            ' An alpha of 100 makes the title background partly transparent over the chart.
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Round
            .TitleBox.CornerTopRight = dotnetCHARTING.WinForms.BoxCorner.Round
            .TitleBox.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Five
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            .DefaultElement.ShowValue = True
            .PaletteName = dotnetCHARTING.WinForms.Palette.Pastel
            .YAxis.Scale = dotnetCHARTING.WinForms.Scale.Normal
            .ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.None
            .YAxis.Label.Text = "FxUA"
            .YAxis.FormatString = "0.00"
            'Chart füllen
            .SeriesCollection.Clear()
            .SeriesCollection.Add(getData1)


            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            .FileName = "Chart_Bauteiluebersicht_"
            .ImageFormat = dotnetCHARTING.WinForms.ImageFormat.Png
            ' The image file is written again on every fill, with the file name prefix set above.
            .FileManager.SaveImage()

        End With
        Return
    End Sub
    ''' <summary>
    ''' Returns one series, "FXUA", with one coloured element for each of the eight component
    ''' categories, taken from the BauteilErgebnisse totals.
    ''' </summary>
    Public Function getData1() As SeriesCollection
        Dim SeriesCollection1 As New SeriesCollection()
        Dim Series1 As New Series()

        Series1.Name = "FXUA"
        Dim FXUA_Wand As New Element()
        FXUA_Wand.Name = "Wand"
        FXUA_Wand.Color = Color.FromArgb(49, 255, 49)
        'Wand
        FXUA_Wand.YValue = VB_Allgemein.BauteilErgebnisse.Wand.FXUA
        Series1.Elements.Add(FXUA_Wand)

        Dim FXUA_Fenster As New Element()
        FXUA_Fenster.Name = "Fenster"
        FXUA_Fenster.Color = Color.FromArgb(255, 49, 49)
        'Fenster
        FXUA_Fenster.YValue = VB_Allgemein.BauteilErgebnisse.Fenster.FXUA
        Series1.Elements.Add(FXUA_Fenster)

        Dim FXUA_Sohle As New Element()
        FXUA_Sohle.Name = "Sohle"
        FXUA_Sohle.Color = Color.FromArgb(49, 49, 255)
        'Sohle
        FXUA_Sohle.YValue = VB_Allgemein.BauteilErgebnisse.Sohle.FXUA
        Series1.Elements.Add(FXUA_Sohle)

        Dim FXUA_Decke As New Element()
        FXUA_Decke.Name = "Decke"
        FXUA_Decke.Color = Color.FromArgb(255, 49, 255)
        'Decke
        FXUA_Decke.YValue = VB_Allgemein.BauteilErgebnisse.Decke.FXUA
        Series1.Elements.Add(FXUA_Decke)

        Dim FXUA_Dach As New Element()
        FXUA_Dach.Name = "Dach"
        FXUA_Dach.Color = Color.FromArgb(255, 255, 49)
        'Dach
        FXUA_Dach.YValue = VB_Allgemein.BauteilErgebnisse.Dach.FXUA
        Series1.Elements.Add(FXUA_Dach)

        Dim FXUA_Dachfenster As New Element()
        FXUA_Dachfenster.Name = "Dachfenster"
        FXUA_Dachfenster.Color = Color.FromArgb(49, 255, 255)
        'Dachfenster
        FXUA_Dachfenster.YValue = VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA
        Series1.Elements.Add(FXUA_Dachfenster)

        Dim FXUA_Abseite As New Element()
        FXUA_Abseite.Name = "Abseite"
        FXUA_Abseite.Color = Color.FromArgb(149, 255, 149)
        'Abseitenwand
        FXUA_Abseite.YValue = VB_Allgemein.BauteilErgebnisse.Abseite.FXUA
        Series1.Elements.Add(FXUA_Abseite)

        Dim FXUA_Kellerbauteil As New Element()
        FXUA_Kellerbauteil.Name = "Kellerbauteil"
        FXUA_Kellerbauteil.Color = Color.FromArgb(255, 149, 149)
        'Kellerbauteil
        FXUA_Kellerbauteil.YValue = VB_Allgemein.BauteilErgebnisse.Keller.FXUA
        Series1.Elements.Add(FXUA_Kellerbauteil)

        ' Only a Typ of 7 adds a ninth TWD element; Typ 6 and every other value leave the series
        ' at eight elements.
        Select Case VB_Version.Typ
            Case 6
                'TFD
            Case 7
                'TWD
                Dim FXUA_TWD As New Element()
                FXUA_TWD.Name = "TWD"
                FXUA_TWD.Color = Color.FromArgb(149, 149, 255)
                FXUA_TWD.YValue = VB_Allgemein.BauteilErgebnisse.TWD.FXUA
                Series1.Elements.Add(FXUA_TWD)

        End Select



        SeriesCollection1.Add(Series1)
        Return SeriesCollection1
    End Function

#End Region

End Class
