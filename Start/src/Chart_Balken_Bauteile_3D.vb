''' <summary>
''' A user control that draws the transmission heat loss (FXUA) of the nine component groups as a
''' 3D bar chart and saves it as Chart_Bauteiluebersicht_<Drucknummer>.png in DatenPfad\temp, the
''' file the print jobs load. It follows Chart_Spline_Jahr_3D.
''' </summary>
Public Class Chart_Balken_Bauteile_3D

    ''' <summary>
    ''' Bezeichnung, Wert and Aktiv are parallel arrays with indices 0 to 8, so Bauteil_n maps to
    ''' index n - 1 in all three. Wert(8) holds nine elements because the bound is the upper index,
    ''' and every group starts as active.
    ''' </summary>
    Private Bezeichnung() As String = {"Wand", "Fenster", "Sohle", "Decke", "Dach", "Dachfenster", "Abseite", "Keller", "TWD"}
    Private Wert(8) As Single
    Private Aktiv() As Boolean = {True, True, True, True, True, True, True, True, True}

    Public Property DatenPfad As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Drucknummer is appended to the file name, so charts with different numbers do not overwrite
    ''' each other. With 3 the name becomes Chart_Bauteiluebersicht_3.
    ''' </summary>
    Public Property Drucknummer As Integer = 1
    ''' <summary>
    ''' Druckbreite and Druckhoehe are copied into the chart size only inside Chart_erstellen, so a
    ''' change after that call shows up only in the next one.
    ''' </summary>
    Public Property Druckbreite As Single = 900
    Public Property Druckhoehe As Single = 250

    ''' <summary>
    ''' The Wert and Aktiv setters only store into the arrays and redraw nothing.
    ''' </summary>
    Public Property Bauteil_1_Wert As Single
        Get
            Return Wert(0)
        End Get
        Set(ByVal value As Single)
            Wert(0) = value
        End Set
    End Property
    ''' <summary>
    ''' Setting Aktiv to False keeps the stored Wert, so the group comes back with its old value
    ''' once it is switched on again.
    ''' </summary>
    Public Property Bauteil_1_Aktiv As Boolean
        Get
            Return Aktiv(0)
        End Get
        Set(ByVal value As Boolean)
            Aktiv(0) = value
        End Set
    End Property
    Public Property Bauteil_2_Wert As Single
        Get
            Return Wert(1)
        End Get
        Set(ByVal value As Single)
            Wert(1) = value
        End Set
    End Property
    Public Property Bauteil_2_Aktiv As Boolean
        Get
            Return Aktiv(1)
        End Get
        Set(ByVal value As Boolean)
            Aktiv(1) = value
        End Set
    End Property
    Public Property Bauteil_3_Wert As Single
        Get
            Return Wert(2)
        End Get
        Set(ByVal value As Single)
            Wert(2) = value
        End Set
    End Property
    Public Property Bauteil_3_Aktiv As Boolean
        Get
            Return Aktiv(2)
        End Get
        Set(ByVal value As Boolean)
            Aktiv(2) = value
        End Set
    End Property
    Public Property Bauteil_4_Wert As Single
        Get
            Return Wert(3)
        End Get
        Set(ByVal value As Single)
            Wert(3) = value
        End Set
    End Property
    Public Property Bauteil_4_Aktiv As Boolean
        Get
            Return Aktiv(3)
        End Get
        Set(ByVal value As Boolean)
            Aktiv(3) = value
        End Set
    End Property
    Public Property Bauteil_5_Wert As Single
        Get
            Return Wert(4)
        End Get
        Set(ByVal value As Single)
            Wert(4) = value
        End Set
    End Property
    Public Property Bauteil_5_Aktiv As Boolean
        Get
            Return Aktiv(4)
        End Get
        Set(ByVal value As Boolean)
            Aktiv(4) = value
        End Set
    End Property
    Public Property Bauteil_6_Wert As Single
        Get
            Return Wert(5)
        End Get
        Set(ByVal value As Single)
            Wert(5) = value
        End Set
    End Property
    Public Property Bauteil_6_Aktiv As Boolean
        Get
            Return Aktiv(5)
        End Get
        Set(ByVal value As Boolean)
            Aktiv(5) = value
        End Set
    End Property
    Public Property Bauteil_7_Wert As Single
        Get
            Return Wert(6)
        End Get
        Set(ByVal value As Single)
            Wert(6) = value
        End Set
    End Property
    Public Property Bauteil_7_Aktiv As Boolean
        Get
            Return Aktiv(6)
        End Get
        Set(ByVal value As Boolean)
            Aktiv(6) = value
        End Set
    End Property
    Public Property Bauteil_8_Wert As Single
        Get
            Return Wert(7)
        End Get
        Set(ByVal value As Single)
            Wert(7) = value
        End Set
    End Property
    Public Property Bauteil_8_Aktiv As Boolean
        Get
            Return Aktiv(7)
        End Get
        Set(ByVal value As Boolean)
            Aktiv(7) = value
        End Set
    End Property
    Public Property Bauteil_9_Wert As Single
        Get
            Return Wert(8)
        End Get
        Set(ByVal value As Single)
            Wert(8) = value
        End Set
    End Property
    Public Property Bauteil_9_Aktiv As Boolean
        Get
            Return Aktiv(8)
        End Get
        Set(ByVal value As Boolean)
            Aktiv(8) = value
        End Set
    End Property

    ''' <summary>
    ''' Values only reach the chart and the image file through this call. Inactive groups are left
    ''' out.
    ''' </summary>
    Public Sub Chart_erstellen()
        With Me.Chart
            .Title = "Bauteilübersicht"
            .Width = Druckbreite
            .Height = Druckhoehe
            .Type = dotnetCHARTING.WinForms.ChartType.Combo
            .Use3D = True
            .Depth = 6
            .DefaultElement.ShowValue = True
            .TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.FullTop
            .TitleBox.Label.Color = Color.Black

            Dim Serie As New dotnetCHARTING.WinForms.Series
            Serie.Name = "H'T [W/K]"
            ' Active groups are added in the fixed array order. With Fenster and Keller inactive,
            ' the series has seven elements: Wand, Sohle, Decke, Dach, Dachfenster, Abseite, TWD.
            For i As Integer = 0 To 8
                If Aktiv(i) Then Serie.Elements.Add(getElement(Bezeichnung(i), Wert(i)))
            Next
            Dim Reihen As New dotnetCHARTING.WinForms.SeriesCollection()
            Reihen.Add(Serie)
            ' The old series are cleared before the new collection is added, so repeated calls
            ' replace the chart data instead of stacking a further series on top.
            .SeriesCollection.Clear()
            .SeriesCollection.Add(Reihen)

            ' The folder is built by plain string concatenation. With DatenPfad D:\Daten, the
            ' image goes to D:\Daten\temp\.
            .TempDirectory = DatenPfad & "\temp\"
            .FileName = "Chart_Bauteiluebersicht_" & Drucknummer
            .ImageFormat = dotnetCHARTING.WinForms.ImageFormat.Png
            ' SaveImage runs after TempDirectory, FileName and ImageFormat are set, so it writes
            ' with those settings. Repeating the call with the same Drucknummer targets the same
            ' file name again.
            .FileManager.SaveImage()
        End With
    End Sub

End Class
