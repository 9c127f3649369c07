''' <summary>
''' Renders a 3D spline chart of up to three monthly series and saves it as a PNG image, using the
''' dotnetCHARTING WinForms control named Chart. All settings live in the single value-type field
''' Steuerelement: the constructor fills it with defaults through Clear, and the public properties
''' read and write it directly. Chart_erstellen then calls Chart_fuellen, which reads that state,
''' builds the series through getData1 and getSeries, and writes the image file. Properties must
''' therefore be set before Chart_erstellen is called, because changes made afterwards only affect
''' the next call.
''' </summary>
Public Class Chart_Spline_Jahr_3D

    ''' <summary>
    ''' Because VarSE is a Structure held in a field, the property setters can assign nested members
    ''' such as Steuerelement.Reihe_1.Wert in place; if this became a property, those assignments
    ''' would change a temporary copy and be lost.
    ''' </summary>
    Private Steuerelement As VarSE

    ''' <summary>
    ''' Farbe has no public property, so a series colour can only come from the defaults set in
    ''' Clear.
    ''' </summary>
    Public Structure VarBauteil
        Dim Name As String                                      ' Name der Serie
        Dim Aktiv As Boolean                                    ' Sichtbar ja/nein
        Dim Farbe As Color                                      ' Farbe der Serie
        Dim Wert As DLL_Structure.Class_Structure.VarErgebnisse ' Werte der Serie
    End Structure
    ''' <summary>
    ''' Hintergrundfarbe is not set in Clear, so it stays the default Color, whose IsEmpty is True,
    ''' and the chart then keeps its own background.
    ''' </summary>
    Public Structure VarSE
        Dim Ueberschrift As String                ' Überschrift des Charts
        Dim DatenPfad As String                   ' Pfad wo die Bilder gespeichert werden
        Dim Nummer As Integer                     ' Nummer des Charts (für den Bildnamen)
        Dim Breite As Single
        Dim Hoehe As Single
        Dim Hintergrundfarbe As Color
        Dim SplineTension As Integer              ' Wert für die Linie
        Dim Reihe_1 As VarBauteil                 ' Bauteil für Datenreihe1
        Dim Reihe_2 As VarBauteil                 ' Bauteil für Datenreihe2
        Dim Reihe_3 As VarBauteil                 ' Bauteil für Datenreihe3
    End Structure
    Public Property Ueberschrift As String
        Get
            Return Steuerelement.Ueberschrift
        End Get
        Set(value As String)
            Steuerelement.Ueberschrift = value
        End Set
    End Property
    Public Property DatenPfad As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(value As String)
            Steuerelement.DatenPfad = value
        End Set
    End Property
    ''' <summary>
    ''' Drucknummer feeds Nummer, which becomes part of the image file name, for example 3 gives
    ''' "Chart_3".
    ''' </summary>
    Public Property Drucknummer As Integer
        Get
            Return Steuerelement.Nummer
        End Get
        Set(value As Integer)
            Steuerelement.Nummer = value
        End Set
    End Property
    ''' <summary>
    ''' Passed unchanged to each series as SplineTensionPercent, with a default of 70.
    ''' </summary>
    Public Property SplineTension As Integer
        Get
            Return Steuerelement.SplineTension
        End Get
        Set(value As Integer)
            Steuerelement.SplineTension = value
        End Set
    End Property
    Public Property Druckbreite As Single
        Get
            Return Steuerelement.Breite
        End Get
        Set(value As Single)
            Steuerelement.Breite = value
        End Set
    End Property
    Public Property Druckhoehe As Single
        Get
            Return Steuerelement.Hoehe
        End Get
        Set(value As Single)
            Steuerelement.Hoehe = value
        End Set
    End Property
    Public Property Hintergrundfarbe As Color
        Get
            Return Steuerelement.Hintergrundfarbe
        End Get
        Set(value As Color)
            Steuerelement.Hintergrundfarbe = value
        End Set
    End Property

    ' Reihe_1
    Public Property Reihe_1_Wert() As DLL_Structure.Class_Structure.VarErgebnisse
        Get
            Return Steuerelement.Reihe_1.Wert
        End Get
        Set(ByVal value As DLL_Structure.Class_Structure.VarErgebnisse)
            Steuerelement.Reihe_1.Wert = value
        End Set
    End Property
    Public Property Reihe_1_Aktiv() As Boolean
        Get
            Return Steuerelement.Reihe_1.Aktiv
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.Reihe_1.Aktiv = value
        End Set
    End Property
    Public Property Reihe_1_Name() As String
        Get
            Return Steuerelement.Reihe_1.Name
        End Get
        Set(ByVal value As String)
            Steuerelement.Reihe_1.Name = value
        End Set
    End Property

    ' Reihe_2
    Public Property Reihe_2_Wert() As DLL_Structure.Class_Structure.VarErgebnisse
        Get
            Return Steuerelement.Reihe_2.Wert
        End Get
        Set(ByVal value As DLL_Structure.Class_Structure.VarErgebnisse)
            Steuerelement.Reihe_2.Wert = value
        End Set
    End Property
    Public Property Reihe_2_Aktiv() As Boolean
        Get
            Return Steuerelement.Reihe_2.Aktiv
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.Reihe_2.Aktiv = value
        End Set
    End Property
    Public Property Reihe_2_Name() As String
        Get
            Return Steuerelement.Reihe_2.Name
        End Get
        Set(ByVal value As String)
            Steuerelement.Reihe_2.Name = value
        End Set
    End Property

    ' Reihe_3
    Public Property Reihe_3_Wert() As DLL_Structure.Class_Structure.VarErgebnisse
        Get
            Return Steuerelement.Reihe_3.Wert
        End Get
        Set(ByVal value As DLL_Structure.Class_Structure.VarErgebnisse)
            Steuerelement.Reihe_3.Wert = value
        End Set
    End Property
    Public Property Reihe_3_Aktiv() As Boolean
        Get
            Return Steuerelement.Reihe_3.Aktiv
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.Reihe_3.Aktiv = value
        End Set
    End Property
    Public Property Reihe_3_Name() As String
        Get
            Return Steuerelement.Reihe_3.Name
        End Get
        Set(ByVal value As String)
            Steuerelement.Reihe_3.Name = value
        End Set
    End Property

    ''' <summary>
    ''' Clear runs after InitializeComponent so that every setting has a usable default even if the
    ''' caller sets no property.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' Standardwerte
        Clear()

    End Sub
    ''' <summary>
    ''' With these defaults the chart is 900 by 350 and titled "Jahresauswertung", and only Reihe_1
    ''' and Reihe_2 are drawn because Reihe_3 starts inactive. Each month value of every series
    ''' starts at 0.
    ''' </summary>
    Private Sub Clear()

        ' Standardwerte für Chart
        With Steuerelement
            .Ueberschrift = "Jahresauswertung"
            ' By default the images go under the application folder, because Chart_fuellen appends
            ' "\temp\" to this path.
            .DatenPfad = My.Application.Info.DirectoryPath
            .SplineTension = 70
            .Nummer = 1
            .Breite = 900
            .Hoehe = 350

            ' Datenreihen
            With .Reihe_1
                .Name = "Gewinn"
                .Farbe = Color.DarkGreen
                .Aktiv = True
                .Wert.Januar = 0
                .Wert.Februar = 0
                .Wert.Maerz = 0
                .Wert.April = 0
                .Wert.Mai = 0
                .Wert.Juni = 0
                .Wert.Juli = 0
                .Wert.August = 0
                .Wert.September = 0
                .Wert.Oktober = 0
                .Wert.November = 0
                .Wert.Dezember = 0
            End With

            ' Datenreihen
            With .Reihe_2
                .Name = "Verlust"
                .Farbe = Color.Red
                .Aktiv = True
                .Wert.Januar = 0
                .Wert.Februar = 0
                .Wert.Maerz = 0
                .Wert.April = 0
                .Wert.Mai = 0
                .Wert.Juni = 0
                .Wert.Juli = 0
                .Wert.August = 0
                .Wert.September = 0
                .Wert.Oktober = 0
                .Wert.November = 0
                .Wert.Dezember = 0
            End With

            With .Reihe_3
                .Name = "Ergebnis"
                .Farbe = Color.Blue
                .Aktiv = False
                .Wert.Januar = 0
                .Wert.Februar = 0
                .Wert.Maerz = 0
                .Wert.April = 0
                .Wert.Mai = 0
                .Wert.Juni = 0
                .Wert.Juli = 0
                .Wert.August = 0
                .Wert.September = 0
                .Wert.Oktober = 0
                .Wert.November = 0
                .Wert.Dezember = 0
            End With

        End With

    End Sub
    ' Hauptprozedur aufrufen
    Public Sub Chart_erstellen()
        Chart_fuellen()
    End Sub
    ''' <summary>
    ''' Chart_fuellen applies the stored settings, rebuilds the series and saves the image in one
    ''' pass, so every call writes the file again using the current state.
    ''' </summary>
    Private Sub Chart_fuellen()

        With Me.Chart

            .Title = Steuerelement.Ueberschrift
            .Width = Steuerelement.Breite
            .Height = Steuerelement.Hoehe
            .Type = dotnetCHARTING.WinForms.ChartType.Combo
            .Debug = True
            .Use3D = True
            .Depth = 6
            ' Only a colour set through Hintergrundfarbe overrides the background, since an unset
            ' Color is empty.
            If Not Steuerelement.Hintergrundfarbe.IsEmpty Then
                .Background.Color = Steuerelement.Hintergrundfarbe
            End If

            ' Stil der Linien
            .DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Spline
            .DefaultSeries.Line.Width = 2                                       ' Standard Linienstärke
            .DefaultElement.Marker.Visible = False                              ' Standard Dot nicht anzeigen

            ' Standard Art;
            ' Werte sollen nicht mehr angezeigt werden
            .DefaultElement.ShowValue = False

            .DefaultElement.Transparency = 50

            ' Überschrift definieren
            .TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.FullTop
            .TitleBox.Label.Color = Color.Black

            ' Formatierung
            .TitleBox.Background.Color = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), _
            CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
            .TitleBox.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Round
            .TitleBox.CornerTopRight = dotnetCHARTING.WinForms.BoxCorner.Round
            .TitleBox.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Five

            ' Legende
            .LegendBox.Position = New Point(50, 50)
            ' Each legend entry shows the series icon and its Name, which comes from Reihe_x_Name.
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black

            ' Clearing first stops series from earlier calls of Chart_erstellen from piling up in
            ' the same control.
            .SeriesCollection.Clear()

            ' Füllen der Werte
            .SeriesCollection.Add(getData1)

            ' Temp-Verzeichnis angeben
            .TempDirectory = Steuerelement.DatenPfad & "\temp\"

            ' Den Dateinamen definieren
            .FileName = "Chart_" & Steuerelement.Nummer

            ' Standard Format
            .ImageFormat = dotnetCHARTING.WinForms.ImageFormat.Png

            ' Bild erzeugen
            .FileManager.SaveImage()

        End With

    End Sub
    ' Wert für die Chartserie generieren
    Function getData1() As dotnetCHARTING.WinForms.SeriesCollection

        ' Builds a collection with only the active series, in the fixed order Reihe_1, Reihe_2,
        ' Reihe_3; if none is active the collection is empty.
        Dim seriesCollection1 As New dotnetCHARTING.WinForms.SeriesCollection()

        ' Serie 1
        If Steuerelement.Reihe_1.Aktiv = True Then
            seriesCollection1.Add(getSeries(Steuerelement.Reihe_1.Name, Steuerelement.Reihe_1.Wert))
            ' Count - 1 addresses the series just added, whose index depends on which earlier
            ' series were skipped: if Reihe_1 is inactive and Reihe_2 is active, Reihe_2 sits at
            ' index 0.
            seriesCollection1.Item(seriesCollection1.Count - 1).Line.DashStyle = Drawing2D.DashStyle.Dot                       ' Stil der Linie
            seriesCollection1.Item(seriesCollection1.Count - 1).DefaultElement.Color = Steuerelement.Reihe_1.Farbe
        End If

        ' Serie 2
        If Steuerelement.Reihe_2.Aktiv = True Then
            seriesCollection1.Add(getSeries(Steuerelement.Reihe_2.Name, Steuerelement.Reihe_2.Wert))
            ' Each series gets its own dash style (dotted, dash-dot, solid), so series can still
            ' be told apart where colours are hard to distinguish.
            seriesCollection1.Item(seriesCollection1.Count - 1).Line.DashStyle = Drawing2D.DashStyle.DashDot                   ' Stil der Linie
            seriesCollection1.Item(seriesCollection1.Count - 1).DefaultElement.Color = Steuerelement.Reihe_2.Farbe
        End If

        ' Serie 3
        If Steuerelement.Reihe_3.Aktiv = True Then
            seriesCollection1.Add(getSeries(Steuerelement.Reihe_3.Name, Steuerelement.Reihe_3.Wert))
            seriesCollection1.Item(seriesCollection1.Count - 1).Line.DashStyle = Drawing2D.DashStyle.Solid                     ' Stil der Linie
            seriesCollection1.Item(seriesCollection1.Count - 1).DefaultElement.Color = Steuerelement.Reihe_3.Farbe
        End If

        Return seriesCollection1

    End Function

    ''' <summary>
    ''' Creates one series of twelve elements in calendar order from Januar to Dezember, taking each
    ''' element's value from the matching field of Value. Each label is a setting value passed
    ''' through MySprache. The element objects themselves come from getElement.
    ''' </summary>
    Public Function getSeries(ByVal Name As String, _
                              ByVal Value As DLL_Structure.Class_Structure.VarErgebnisse) As dotnetCHARTING.WinForms.Series

        Dim Series As New dotnetCHARTING.WinForms.Series

        ' The tension is read from the current state on each call, so a changed SplineTension
        ' takes effect on the next chart.
        Series.SplineTensionPercent = Steuerelement.SplineTension

        Series.Name = Name
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Jan), Value.Januar))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Feb), Value.Februar))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Mrz), Value.Maerz))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Apr), Value.April))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Mai), Value.Mai))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Jun), Value.Juni))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Jul), Value.Juli))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Aug), Value.August))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Sep), Value.September))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Okt), Value.Oktober))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Nov), Value.November))
        Series.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Dez), Value.Dezember))

        Return Series

    End Function

End Class
