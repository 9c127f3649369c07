''' <summary>
''' A user control that draws a heating auxiliary-energy diagram: it paints a fixed background
''' picture, writes the stored values as centred text at fixed pixel positions, and shows the bitmap
''' in a zoomed PictureBox. All values go through properties into one shared structure field, and
''' the drawing reads only that field. Setting a property does not redraw. Callers set the values,
''' then call Aktualisieren (or let a resize redraw), then optionally call Picture to save the shown
''' image as a PNG below DatenPfad\temp. The constructor sets DatenPfad to the application folder
''' and draws once, so the control starts with a valid path and image.
''' </summary>
Public Class Steuerelement_Heizung_4701_Hilfsenergie
#Region "Definition Struktur"
    'Structure, um alle Variablen gemeinsam als eine Verifizierbare Einheit zu behandeln
    Public Structure VarSE
        ''' <summary>
        ''' Base folder for saved images; Picture appends \temp and a fixed file name to it.
        ''' </summary>
        Public DatenPfad As String
        ''' <summary>
        ''' Vertical offset added to the background's top edge and to every text y coordinate, so
        ''' picture and values move together.
        ''' </summary>
        Public Versatz As Single
        ''' <summary>
        ''' Extra bitmap height on top of 870 pixels; the background stays 870 high, so any Versatz
        ''' larger than this value pushes its bottom edge out of the bitmap.
        ''' </summary>
        Public Versatz_Hoehe As Single
        Public q_H_ce_HE As Single
        Public q_H_d_HE As Single
        Public q_H_s_HE As Single
        ''' <summary>
        ''' Fractions for the three generators; drawing multiplies each by the matching q_H_g_HE
        ''' value for the product row.
        ''' </summary>
        Public Anteil_H_g_1 As Single
        Public Anteil_H_g_2 As Single
        Public Anteil_H_g_3 As Single
        Public q_H_g_HE_1 As Single
        Public q_H_g_HE_2 As Single
        Public q_H_g_HE_3 As Single
        Public q_H_HE_E As Single
        Public q_H_HE_fP As Single
        Public q_H_HE_P As Single
        Public q_H_fP_Name_HE As String
    End Structure
    ''' <summary>
    ''' Single backing store for every property; because VarSE is a structure held in this field,
    ''' the setters change this field in place.
    ''' </summary>
    Dim Steuerelement As VarSE

    'Structure to pass all variables to from Parent
#Region "Public Properties"
    ''' <summary>
    ''' Each setter only stores the value; nothing is redrawn until Aktualisieren or a resize runs
    ''' Grafik_Aktualisieren.
    ''' </summary>
    Public Property q_H_ce_HE As Single
        Set(value As Single)
            Steuerelement.q_H_ce_HE = value
        End Set
        Get
            Return Steuerelement.q_H_ce_HE
        End Get
    End Property
    Public Property q_H_d_HE As Single
        Set(value As Single)
            Steuerelement.q_H_d_HE = value
        End Set
        Get
            Return Steuerelement.q_H_d_HE
        End Get
    End Property
    Public Property q_H_s_HE As Single
        Set(value As Single)
            Steuerelement.q_H_s_HE = value
        End Set
        Get
            Return Steuerelement.q_H_s_HE
        End Get
    End Property
    Public Property Anteil_H_g_1 As Single
        Set(value As Single)
            Steuerelement.Anteil_H_g_1 = value
        End Set
        Get
            Return Steuerelement.Anteil_H_g_1
        End Get
    End Property
    Public Property Anteil_H_g_2 As Single
        Set(value As Single)
            Steuerelement.Anteil_H_g_2 = value
        End Set
        Get
            Return Steuerelement.Anteil_H_g_2
        End Get
    End Property
    Public Property Anteil_H_g_3 As Single
        Set(value As Single)
            Steuerelement.Anteil_H_g_3 = value
        End Set
        Get
            Return Steuerelement.Anteil_H_g_3
        End Get
    End Property
    Public Property q_H_g_HE_1 As Single
        Set(value As Single)
            Steuerelement.q_H_g_HE_1 = value
        End Set
        Get
            Return Steuerelement.q_H_g_HE_1
        End Get
    End Property
    Public Property q_H_g_HE_2 As Single
        Set(value As Single)
            Steuerelement.q_H_g_HE_2 = value
        End Set
        Get
            Return Steuerelement.q_H_g_HE_2
        End Get
    End Property
    Public Property q_H_g_HE_3 As Single
        Set(value As Single)
            Steuerelement.q_H_g_HE_3 = value
        End Set
        Get
            Return Steuerelement.q_H_g_HE_3
        End Get
    End Property
    Public Property q_H_HE_E As Single
        Set(value As Single)
            Steuerelement.q_H_HE_E = value
        End Set
        Get
            Return Steuerelement.q_H_HE_E
        End Get
    End Property
    Public Property q_H_HE_fP As Single
        Set(value As Single)
            Steuerelement.q_H_HE_fP = value
        End Set
        Get
            Return Steuerelement.q_H_HE_fP
        End Get
    End Property
    Public Property q_H_HE_P As Single
        Set(value As Single)
            Steuerelement.q_H_HE_P = value
        End Set
        Get
            Return Steuerelement.q_H_HE_P
        End Get
    End Property
    Public Property q_H_fP_Name_HE As String
        Set(value As String)
            Steuerelement.q_H_fP_Name_HE = value
        End Set
        Get
            Return Steuerelement.q_H_fP_Name_HE
        End Get
    End Property
    ''' <summary>
    ''' Replaces the application folder that Clear assigns, and so changes where both Picture
    ''' overloads write.
    ''' </summary>
    Public Property DatenPfad As String
        Set(value As String)
            Steuerelement.DatenPfad = value
        End Set
        Get
            Return Steuerelement.DatenPfad
        End Get
    End Property
    Public Property Versatz As Single
        Set(value As Single)
            Steuerelement.Versatz = value
        End Set
        Get
            Return Steuerelement.Versatz
        End Get
    End Property
    Public Property Versatz_Hoehe As Single
        Set(value As Single)
            Steuerelement.Versatz_Hoehe = value
        End Set
        Get
            Return Steuerelement.Versatz_Hoehe
        End Get
    End Property
#End Region
#End Region

#Region "Initialisierung"
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' User painting with optimised double buffering, and a redraw on resize, to reduce flicker
        ' while the control is repainted.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        ' Must run before any Picture call so the save path is not empty; it resets only
        ' DatenPfad, not the numeric values.
        Clear()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Grafik_Aktualisieren()
    End Sub
    Public Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub
    Public Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub
    ''' <summary>
    ''' Rebuilds the same fixed-size bitmap; the fit to the new size comes from the PictureBox's
    ''' Zoom mode.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Grafik_Aktualisieren()
    End Sub
    Public Sub Picture()
        Try
            ' Saves whatever image is currently shown, so values set since the last redraw are
            ' missing; any exception, such as a missing temp folder, is swallowed silently.
            Bild_speichern(PictureBox.Image, $"{Steuerelement.DatenPfad}\temp\Anlage_Heizung_Hilfsenergie_4701.Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Picture(Zusatz As Single)
        Try
            ' Zusatz is formatted with the current culture, so 1.5 may appear as "1,5" in the file
            ' name under a German locale.
            Bild_speichern(PictureBox.Image, $"{Steuerelement.DatenPfad}\temp\Anlage_Heizung_Hilfsenergie_4701_{Zusatz}.Png", Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Grafik Zeichnen"
    ''' <summary>
    ''' Builds a whole new bitmap on every call rather than patching the old one; any exception
    ''' leaves the previous image on screen.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Try
            Dim Schriftart As New Font("Arial", 14, FontStyle.Regular)
            Dim Schriftart_Legende As New Font("Arial", 7, FontStyle.Regular)
            Dim Schriftfarbe As New SolidBrush(Color.Black)
            ' Height example: Versatz_Hoehe 100 gives a 1260 x 970 bitmap; width is always 1260.
            Dim Bitmap As New Bitmap(1260, 870 + Steuerelement.Versatz_Hoehe, Imaging.PixelFormat.Format32bppArgb)  'Anzeige Grafik (soll existieren)
            Dim Grafik As Graphics = Graphics.FromImage(Bitmap)
            Grafik.Clear(Color.White)
            'Anpassung der Zeichenqualität
            Grafik.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            Grafik.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            Grafik.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            'Hintergrund
            Grafik.DrawImage(My.Resources.Ausdruck_Hz_Hilfsenergie, 0, 0 + Steuerelement.Versatz, 1260, 870)
            'Berechnungsergebnisse
            Dim Wert As String
            Wert = FormatNumber(Steuerelement.q_H_ce_HE, 2).ToString
            ' Centres the text on x = 636 by subtracting half its measured width; a 40-pixel-wide
            ' string starts at 616.
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 156 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_d_HE, 2).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 197 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_s_HE, 2).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 238 + Steuerelement.Versatz)
            ' Shares get three decimals, and the three generator columns are centred at 548, 636
            ' and 724.
            Wert = FormatNumber(Steuerelement.Anteil_H_g_1, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 548 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 401 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.Anteil_H_g_2, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 401 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.Anteil_H_g_3, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 724 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 401 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_g_HE_1, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 548 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 442 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_g_HE_2, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 442 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_g_HE_3, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 724 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 442 + Steuerelement.Versatz)
            ' The product is worked out here only for display and is never stored; for example,
            ' 0.5 × 1.2 is shown as 0.600.
            Wert = FormatNumber(Steuerelement.q_H_g_HE_1 * Steuerelement.Anteil_H_g_1, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 548 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 483 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_g_HE_2 * Steuerelement.Anteil_H_g_2, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 483 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_g_HE_3 * Steuerelement.Anteil_H_g_3, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 724 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 483 + Steuerelement.Versatz)
            ' q_H_HE_E is drawn twice: with three decimals in the centre column and, further down,
            ' with two decimals at x = 1081; q_H_HE_P follows the same pattern.
            Wert = FormatNumber(Steuerelement.q_H_HE_E, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 565 + Steuerelement.Versatz)
            Wert = Steuerelement.q_H_fP_Name_HE
            ' The name uses the 7-point legend font, so it is measured with that font to keep it
            ' centred.
            Grafik.DrawString(Wert, Schriftart_Legende, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart_Legende).Width * 0.5, 618 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_HE_fP, 2).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 660 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_HE_P, 3).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 636 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 704 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_HE_E, 2).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 1081 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 565 + Steuerelement.Versatz)
            Wert = FormatNumber(Steuerelement.q_H_HE_P, 2).ToString
            Grafik.DrawString(Wert, Schriftart, Schriftfarbe, 1081 - Grafik.MeasureString(Wert, Schriftart).Width * 0.5, 704 + Steuerelement.Versatz)
            ' GDI objects are released as soon as drawing ends; the bitmap itself stays alive
            ' because the PictureBox takes it.
            Grafik.Dispose()
            Schriftart.Dispose()
            Schriftart_Legende.Dispose()
            Schriftfarbe.Dispose()
            ' The old image is captured first and disposed only after the new bitmap is assigned,
            ' so the PictureBox never holds a disposed image and old bitmaps do not pile up.
            Dim AltesBild As Image = PictureBox.Image
            PictureBox.Image = Bitmap  'Weisung zugewiesene Grafik anzuzeigen
            If AltesBild IsNot Nothing Then AltesBild.Dispose()
            ' Zoom scales the bitmap into the box while keeping its aspect ratio, which is why
            ' resizing needs no new coordinates.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
