''' <summary>
''' Draws a horizontal value scale as a 2200 by 600 pixel bitmap in the PictureBox, with an upward
''' arrow for Wert_vorh and downward arrows for Wert_zul_Neubau and Wert_zul_Altbau, and can save
''' that bitmap as a PNG file. All inputs live in the private VarSE structure, which the public
''' properties read and write directly. Setting a property does not redraw, so callers set their
''' values and then call Aktualisieren; construction and every resize redraw on their own.
''' Grafik_Aktualisieren picks the scale range from Wert_zul_Neubau, draws labels and arrows, and
''' swaps the new bitmap into the PictureBox. Picture saves whatever image the PictureBox holds, so
''' the file reflects the last redraw.
''' </summary>
Public Class Steuerelement_NWB_Label

#Region "Steuerelement"
    ''' <summary>
    ''' Holds all state of the control; until Clear runs, the strings start as Nothing and the
    ''' numbers as 0.
    ''' </summary>
    Structure VarSE
        Dim DatenPfad As String 'Speicherort der Grafiken'
        Dim Bildname As String 'Name, um den Namen der Grafik festzulegen'
        ''' <summary>
        ''' Drawn as the upward arrow with its value printed beside it, placed on the same scale as
        ''' the two requirement values.
        ''' </summary>
        Dim Wert_vorh As Single
        Dim Wert_zul_Neubau As Single 'Toleranz 0 ist Default'
        Dim Wert_zul_Altbau As Single 'Toleranz 0 ist Default'

        ''' <summary>
        ''' Grafik_Aktualisieren overwrites this whenever Wert_zul_Neubau lies between 0 and 1000,
        ''' so a value set through the property only survives when Wert_zul_Neubau is outside that
        ''' range.
        ''' </summary>
        Dim Skala As Integer 'Skala 0 ist Default'
    End Structure

    ''' <summary>
    ''' Single backing store for every public property; the properties read and assign its fields
    ''' directly.
    ''' </summary>
    Dim Steuerelement As VarSE

#End Region

#Region "Eigenschaften der Vorlage laden/auslesen/speichern" 'Infos und Daten als Datei speichern'

#Region "Öffentliche Variable(n)"
    Public Property Bildname As String
        Get
            Return Me.Steuerelement.Bildname
        End Get
        Set(value As String)
            Me.Steuerelement.Bildname = value
        End Set
    End Property

    Public Property DatenPfad As String
        Get
            Return Me.Steuerelement.DatenPfad
        End Get
        Set(value As String)
            Me.Steuerelement.DatenPfad = value
        End Set
    End Property
    Public Property Wert_vorh As Single
        Get
            Return Me.Steuerelement.Wert_vorh
        End Get
        Set(value As Single)
            Me.Steuerelement.Wert_vorh = value
        End Set
    End Property
    Public Property Wert_zul_Neubau As Single
        Get
            Return Me.Steuerelement.Wert_zul_Neubau
        End Get
        Set(value As Single)
            Me.Steuerelement.Wert_zul_Neubau = value
        End Set
    End Property
    Public Property Wert_zul_Altbau As Single
        Get
            Return Me.Steuerelement.Wert_zul_Altbau
        End Get
        Set(value As Single)
            Me.Steuerelement.Wert_zul_Altbau = value
        End Set
    End Property


    ''' <summary>
    ''' Only 0 to 3 select a set of tick labels in Grafik_Aktualisieren, and assigning this does not
    ''' trigger a redraw.
    ''' </summary>
    Public Property Skala As Integer
        Get
            Return Me.Steuerelement.Skala
        End Get
        Set(value As Integer)
            Me.Steuerelement.Skala = value
        End Set
    End Property

#End Region

#End Region

#Region "Konstruktor - Destruktor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.'
        InitializeComponent()
        ' UserPaint, double buffering and AllPaintingInWmPaint together reduce flicker, and
        ' ResizeRedraw invalidates the control when its size changes.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint, True)

        ' Clear must run before the first drawing so that DatenPfad points at the application
        ' folder rather than Nothing.
        Me.Clear()

        Call Me.Grafik_Aktualisieren() 'Die Grafik aktualisieren, wenn das Steuerelement gestartet wird'
    End Sub

#End Region

#Region "Sonstige Funktionen"
    Public Sub Clear()
        ' Only DatenPfad is reset; Bildname, the three values and Skala keep whatever they held
        ' before.
        Me.Steuerelement.DatenPfad = My.Application.Info.DirectoryPath 'Grafiken werden per Deafult im Programmordner abgegelegt'

    End Sub

    ''' <summary>
    ''' Public entry point for redrawing after the properties have been changed.
    ''' </summary>
    Public Sub Aktualisieren()
        Call Me.Grafik_Aktualisieren()
    End Sub

#Region "Funktionen"


#End Region
#End Region

#Region "Funktion: Bilder aktualisieren"
    ''' <summary>
    ''' The bitmap is always 2200 by 600 regardless of control size, so a resize rebuilds the same
    ''' picture, which Zoom mode then scales to the new size.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Call Me.Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Writes the current PictureBox image, not a fresh drawing, to DatenPfad\temp\Bildname.Png.
    ''' </summary>
    Public Sub Picture()
        Try
            ' In Visual Basic a string compared with "" by = is also true when it is Nothing, so
            ' an unset Bildname stops here as well.
            If Me.Steuerelement.Bildname = "" Then 'Ausgabe einer Fehlermeldung bei einem fehlenden Namen'
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Saves into the temp subfolder of DatenPfad. Any exception, such as from a missing
            ' folder, is dropped, so the caller cannot tell whether the file was written.
            Bild_speichern(PictureBox.Image, Me.Steuerelement.DatenPfad & "\temp\" & Me.Steuerelement.Bildname & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as Picture, but appends an underscore and Zusatz to the file name, for example Zusatz 2
    ''' gives Bildname_2.Png.
    ''' </summary>
    Public Sub Picture(Zusatz As Single)
        Try
            If Me.Steuerelement.Bildname = "" Then 'Ausgabe einer Fehlermeldung bei einem fehlenden Namen'
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Zusatz is converted to text using the current culture, so a fractional value may
            ' appear with a comma as its decimal separator.
            Bild_speichern(PictureBox.Image, Me.Steuerelement.DatenPfad & "\temp\" & Me.Steuerelement.Bildname & "_" & Zusatz & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new bitmap on every call and replaces the PictureBox image only if every step
    ''' succeeds; any exception leaves the previous image shown.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Try

            'Schriftart festlegen'

            Dim Schriftart_Klein As New Font("Arial", 40, Drawing.FontStyle.Regular)
            Dim Schriftart_Groß As New Font("Arial", 45, Drawing.FontStyle.Regular)

            'Füllindex festlegen'
            Dim Fuellindex_black As New SolidBrush(Color.Black)
            Dim Fuellindex_gray As New SolidBrush(Color.Gray)


            'Stift festlegen'
            Dim Stift As New Pen(Color.Black, 2)

            ' Canvas coordinates: the scale runs from x 100 to x 2100, so 2000 pixels cover the
            ' whole range, and the tick labels sit every 200 pixels.
            Dim _bitmap As New Bitmap(2200, 600, Imaging.PixelFormat.Format32bppArgb)
            Dim _graphics As Graphics = Graphics.FromImage(_bitmap)

            _graphics.Clear(Color.White) 'hintergrund, ab jetzt wird alles auf diese neue Grafik gezeichnet'

            _graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            _graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            _graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' The resource image is stretched to 2150 by 250 at y 175, so the tick labels at y 270
            ' are drawn on top of it.
            _graphics.DrawImage(My.Resources.Label, 25, 175, 2150, 250)

            ' Ranges overlap at their bounds and the first matching Case wins, so 250 gives 0, 500
            ' gives 1 and 750 gives 2; values below 0 or above 1000 leave Skala unchanged.
            Select Case Me.Steuerelement.Wert_zul_Neubau
                Case 0 To 250
                    Me.Steuerelement.Skala = 0
                Case 250 To 500
                    Me.Steuerelement.Skala = 1
                Case 500 To 750
                    Me.Steuerelement.Skala = 2
                Case 750 To 1000
                    Me.Steuerelement.Skala = 3
            End Select


            ' Position_x and Text are reused for every element drawn below, and Skalierung holds
            ' the value that maps to the right end at x 2100.
            Dim Position_x As Single, Position_y As Single, Text As String, Skalierung As Single

            ' Skala values other than 0 to 3 match no case, so no tick labels are drawn and
            ' Skalierung keeps its initial 0.
            Select Case Me.Steuerelement.Skala
                Case 0
                    Position_y = 270
                    Text = "0"
                    ' Subtracting half the measured width centres each label on its tick, for
                    ' example a label 60 pixels wide lands at 70 for the tick at 100.
                    Position_x = 100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "50"
                    Position_x = 300 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "100"
                    Position_x = 500 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "150"
                    Position_x = 700 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "200"
                    Position_x = 900 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "250"
                    Position_x = 1100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "300"
                    Position_x = 1300 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "350"
                    Position_x = 1500 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "400"
                    Position_x = 1700 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "450"
                    Position_x = 1900 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)


                    Text = "≥500"
                    Position_x = 2100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    ' Eleven labels in steps of one tenth of Skalierung, so each 200 pixels equal
                    ' 50 units here, and 100, 150 and 200 units in the other cases.
                    Skalierung = 500

                Case 1

                    Position_y = 270
                    Text = "0"
                    Position_x = 100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "100"
                    Position_x = 300 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "200"
                    Position_x = 500 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "300"
                    Position_x = 700 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "400"
                    Position_x = 900 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "500"
                    Position_x = 1100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "600"
                    Position_x = 1300 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "700"
                    Position_x = 1500 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "800"
                    Position_x = 1700 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "900"
                    Position_x = 1900 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "≥1.000"
                    Position_x = 2100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Skalierung = 1000

                Case 2

                    Position_y = 270
                    Text = "0"
                    Position_x = 100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "150"
                    Position_x = 300 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "300"
                    Position_x = 500 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "450"
                    Position_x = 700 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "600"
                    Position_x = 900 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "750"
                    Position_x = 1100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "900"
                    Position_x = 1300 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "1050"
                    Position_x = 1500 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "1200"
                    Position_x = 1700 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "1350"
                    Position_x = 1900 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "≥1.500"
                    Position_x = 2100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Skalierung = 1500

                Case 3

                    Position_y = 270
                    Text = "0"
                    Position_x = 100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "200"
                    Position_x = 300 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "400"
                    Position_x = 500 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "600"
                    Position_x = 700 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "800"
                    Position_x = 900 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "1.000"
                    Position_x = 1100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "1.200"
                    Position_x = 1300 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "1.400"
                    Position_x = 1500 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "1.600"
                    Position_x = 1700 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "1.800"
                    Position_x = 1900 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Text = "≥2.000"
                    Position_x = 2100 - _graphics.MeasureString(Text, Schriftart_Klein).Width * 0.5
                    _graphics.DrawString(Text, Schriftart_Klein, Fuellindex_black, Position_x, Position_y)

                    Skalierung = 2000
            End Select

            '---------------------------------------------------

            Position_x = 100 + 2000 / Skalierung * Me.Steuerelement.Wert_vorh - 60 'Festlegung der Pfeilposition'

            ' The arrow is 120 pixels wide and the formula above subtracts 60, so its centre sits
            ' on the value; with Skala 1 and Wert_vorh 350 the centre is 100 + 2 * 350 = 800 and
            ' the image starts at 740. Values above Skalierung are not clamped, so Skala 0 with
            ' 600 gives 2500, beyond the 2200 pixel bitmap.
            _graphics.DrawImage(My.Resources.Pfeil_oben, Position_x, 25, 120, 150)

            Text = "Dieses Gebäude"
            ' Left of the middle, the caption starts right of the arrow image.
            If Position_x < 1100 Then
                Position_x = Position_x + 120
            End If
            ' Right of the middle, the caption ends 10 pixels left of the arrow. Both checks run
            ' in turn, so an arrow at 1000 moves to 1120 and is then shifted left as well, while
            ' exactly 1100 matches neither and the text starts at the arrow's left edge.
            If Position_x > 1100 Then
                Position_x = Position_x - 130 - _graphics.MeasureString(Text, Schriftart_Groß).Width
            End If

            _graphics.DrawString(Text, Schriftart_Groß, Fuellindex_black, Position_x, 15)

            ' FormatNumber uses two decimals and the current culture's separators; the value line
            ' shares the caption's x position 65 pixels lower.
            Text = FormatNumber(Me.Steuerelement.Wert_vorh, 2) & " kWh/(m²a)"
            _graphics.DrawString(Text, Schriftart_Groß, Fuellindex_black, Position_x, 80)


            'Zul. warmflächbezogenen Transmissionswärmeverlust Pfeil Unten'

            Position_x = 100 + 2000 / Skalierung * Me.Steuerelement.Wert_zul_Neubau - 60
            ' Both requirement arrows are drawn at the same height, so close values make them
            ' overlap.
            _graphics.DrawImage(My.Resources.Pfeil_unten, Position_x, 425, 120, 150)

            Text = "Neubau"
            ' Right-aligns the caption so it ends 30 pixels past the left edge of the Neubau
            ' arrow, keeping it to the left of that arrow.
            Position_x = 100 + 2000 / Skalierung * Me.Steuerelement.Wert_zul_Neubau - 60 - _graphics.MeasureString(Text, Schriftart_Groß).Width + 30
            _graphics.DrawString(Text, Schriftart_Groß, Fuellindex_gray, Position_x, 445)

            Position_x = 100 + 2000 / Skalierung * Me.Steuerelement.Wert_zul_Altbau - 60
            _graphics.DrawImage(My.Resources.Pfeil_unten, Position_x, 425, 120, 150)

            Text = "Modernisierung"
            ' Starts the caption 100 pixels right of the arrow's left edge, so it sits on the
            ' right side of the Modernisierung arrow.
            Position_x = Position_x + 100
            _graphics.DrawString(Text, Schriftart_Groß, Fuellindex_gray, Position_x, 445)

            ' Paints over the band from y 535 downwards, which also covers the lower 40 pixels of
            ' both downward arrows drawn at y 425 with height 150.
            _graphics.FillRectangle(Brushes.White, 25, 535, 2150, 80)

            Text = "Anforderungswert"
            ' Centres the caption between the two requirement positions without the 60 pixel arrow
            ' offset; with Skala 1, Neubau 300 and Altbau 400 the points are 700 and 900, so the
            ' text is centred on 800.
            Position_x = ((100 + 2000 / Skalierung * Me.Steuerelement.Wert_zul_Altbau + (100 + 2000 / Skalierung * Me.Steuerelement.Wert_zul_Neubau)) / 2) - (_graphics.MeasureString(Text, Schriftart_Groß).Width / 2)
            _graphics.DrawString(Text, Schriftart_Groß, Fuellindex_gray, Position_x, 535)

            _graphics.Dispose() : Schriftart_Klein.Dispose() : Schriftart_Groß.Dispose() : Fuellindex_black.Dispose() : Fuellindex_gray.Dispose() : Stift.Dispose()
            ' The old image is kept until the new bitmap is assigned, so the PictureBox never
            ' refers to a disposed image.
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = _bitmap
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()

            ' Zoom scales the fixed 2200 by 600 bitmap into the control while keeping its aspect
            ' ratio.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception
        End Try
    End Sub

#End Region


End Class
