' Shows a set of hot-water heat figures as a finished sheet inside a user control, and can save
' that sheet as a PNG file. All values live in one private structure, and the public properties
' read and write it directly. Setting a property does not redraw, so callers set their values and
' then call Aktualisieren. Grafik_Aktualisieren, which also runs on construction and on every
' resize, draws a background image from the resources and the formatted values at fixed pixel
' positions on a 1260 x 870 bitmap, then hands that bitmap to the PictureBox. Picture writes
' whatever image the PictureBox holds at that moment to a temp folder below DatenPfad.
Option Explicit On

Imports System.Drawing.Imaging

Public Class Steuerelement_Warmwasser_4701_Waerme

    ''' <summary>
    ''' All displayed data sits in this one value-type structure. Steuerelement is a field, not a
    ''' property, so the property setters below change its members in place rather than a copy.
    ''' Singles start at 0 and Strings start as Nothing until they are assigned.
    ''' </summary>
    Structure VarSE

        Dim DatenPfad As String
        Dim Bezeichnung As String
        Dim ANutz As Single
        Dim Q_tw As Single
        Dim Q_tw_m2 As Single
        Dim q_TW_ce As Single
        Dim q_TW_d As Single
        Dim q_TW_s As Single
        Dim q_TW_Outg As Single
        Dim Anteil_TW_g_1 As Single
        Dim Anteil_TW_g_2 As Single
        Dim Anteil_TW_g_3 As Single
        Dim e_TW_g_1 As Single
        Dim e_TW_g_2 As Single
        Dim e_TW_g_3 As Single
        Dim q_TW_E_1 As Single
        Dim q_TW_E_2 As Single
        Dim q_TW_E_3 As Single
        Dim q_TW_fP_1 As Single
        Dim q_TW_fP_2 As Single
        Dim q_TW_fP_3 As Single
        Dim q_TW_P_1 As Single
        Dim q_TW_P_2 As Single
        Dim q_TW_P_3 As Single
        Dim q_TW_fP_Name_1 As String
        Dim q_TW_fP_Name_2 As String
        Dim q_TW_fP_Name_3 As String
        Dim q_h_TW_d As Single
        Dim q_h_TW_s As Single
        Dim q_h_TW As Single
        Dim q_TW_E As Single
        Dim q_TW_P As Single

    End Structure

    ''' <summary>
    ''' Clear only ever sets DatenPfad. Every other member keeps its default or its last assigned
    ''' value for the life of the control.
    ''' </summary>
    Dim Steuerelement As VarSE

    ''' <summary>
    ''' Each property below only stores or returns its structure member. None of them triggers a
    ''' redraw, so new values appear only after Aktualisieren runs or the control is resized.
    ''' </summary>
    Public Property ANutz() As Single
        Get
            Return Steuerelement.ANutz
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.ANutz = Wert
        End Set
    End Property
    Public Property Q_tw() As Single
        Get
            Return Steuerelement.Q_tw
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.Q_tw = Wert
        End Set
    End Property
    Public Property Q_tw_m2() As Single
        Get
            Return Steuerelement.Q_tw_m2
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.Q_tw_m2 = Wert
        End Set
    End Property
    Public Property q_TW_ce() As Single
        Get
            Return Steuerelement.q_TW_ce
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_ce = Wert
        End Set
    End Property
    Public Property q_TW_d() As Single
        Get
            Return Steuerelement.q_TW_d
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_d = Wert
        End Set
    End Property
    Public Property q_TW_s() As Single
        Get
            Return Steuerelement.q_TW_s
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_s = Wert
        End Set
    End Property
    Public Property q_TW_Outg() As Single
        Get
            Return Steuerelement.q_TW_Outg
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_Outg = Wert
        End Set
    End Property
    Public Property Anteil_TW_g_1() As Single
        Get
            Return Steuerelement.Anteil_TW_g_1
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.Anteil_TW_g_1 = Wert
        End Set
    End Property
    Public Property Anteil_TW_g_2() As Single
        Get
            Return Steuerelement.Anteil_TW_g_2
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.Anteil_TW_g_2 = Wert
        End Set
    End Property
    Public Property Anteil_TW_g_3() As Single
        Get
            Return Steuerelement.Anteil_TW_g_3
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.Anteil_TW_g_3 = Wert
        End Set
    End Property
    Public Property e_TW_g_1() As Single
        Get
            Return Steuerelement.e_TW_g_1
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.e_TW_g_1 = Wert
        End Set
    End Property
    Public Property e_TW_g_2() As Single
        Get
            Return Steuerelement.e_TW_g_2
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.e_TW_g_2 = Wert
        End Set
    End Property
    Public Property e_TW_g_3() As Single
        Get
            Return Steuerelement.e_TW_g_3
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.e_TW_g_3 = Wert
        End Set
    End Property
    Public Property q_TW_E_1() As Single
        Get
            Return Steuerelement.q_TW_E_1
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_E_1 = Wert
        End Set
    End Property
    Public Property q_TW_E_2() As Single
        Get
            Return Steuerelement.q_TW_E_2
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_E_2 = Wert
        End Set
    End Property
    Public Property q_TW_E_3() As Single
        Get
            Return Steuerelement.q_TW_E_3
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_E_3 = Wert
        End Set
    End Property
    Public Property q_TW_fP_1() As Single
        Get
            Return Steuerelement.q_TW_fP_1
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_fP_1 = Wert
        End Set
    End Property
    Public Property q_TW_fP_2() As Single
        Get
            Return Steuerelement.q_TW_fP_2
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_fP_2 = Wert
        End Set
    End Property
    Public Property q_TW_fP_3() As Single
        Get
            Return Steuerelement.q_TW_fP_3
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_fP_3 = Wert
        End Set
    End Property
    Public Property q_TW_P_1() As Single
        Get
            Return Steuerelement.q_TW_P_1
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_P_1 = Wert
        End Set
    End Property
    Public Property q_TW_P_2() As Single
        Get
            Return Steuerelement.q_TW_P_2
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_P_2 = Wert
        End Set
    End Property
    Public Property q_TW_P_3() As Single
        Get
            Return Steuerelement.q_TW_P_3
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_P_3 = Wert
        End Set
    End Property
    Public Property q_TW_fP_Name_1() As String
        Get
            Return Steuerelement.q_TW_fP_Name_1
        End Get
        Set(ByVal Wert As String)
            Steuerelement.q_TW_fP_Name_1 = Wert
        End Set
    End Property
    Public Property q_TW_fP_Name_2() As String
        Get
            Return Steuerelement.q_TW_fP_Name_2
        End Get
        Set(ByVal Wert As String)
            Steuerelement.q_TW_fP_Name_2 = Wert
        End Set
    End Property
    Public Property q_TW_fP_Name_3() As String
        Get
            Return Steuerelement.q_TW_fP_Name_3
        End Get
        Set(ByVal Wert As String)
            Steuerelement.q_TW_fP_Name_3 = Wert
        End Set
    End Property
    Public Property q_h_TW() As Single
        Get
            Return Steuerelement.q_h_TW
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_h_TW = Wert
        End Set
    End Property
    Public Property q_h_TW_d() As Single
        Get
            Return Steuerelement.q_h_TW_d
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_h_TW_d = Wert
        End Set
    End Property
    Public Property q_h_TW_s() As Single
        Get
            Return Steuerelement.q_h_TW_s
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_h_TW_s = Wert
        End Set
    End Property
    Public Property q_TW_E() As Single
        Get
            Return Steuerelement.q_TW_E
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_E = Wert
        End Set
    End Property
    Public Property q_TW_P() As Single
        Get
            Return Steuerelement.q_TW_P
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.q_TW_P = Wert
        End Set
    End Property
    ''' <summary>
    ''' DatenPfad is used only by Picture, as the base folder for the saved PNG. The "\temp\" part
    ''' is appended to it unchanged, so a trailing backslash here would produce a doubled separator.
    ''' </summary>
    Public Property DatenPfad() As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(ByVal Pfad As String)
            Steuerelement.DatenPfad = Pfad
        End Set
    End Property
    ''' <summary>
    ''' Bezeichnung is drawn as the heading in parentheses. Left as Nothing, it renders as "()"
    ''' because VB's &amp; treats Nothing as an empty string.
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            Return Steuerelement.Bezeichnung
        End Get
        Set(ByVal Wert As String)
            Steuerelement.Bezeichnung = Wert
        End Set
    End Property

    ''' <summary>
    ''' UserPaint, AllPaintingInWmPaint and OptimizedDoubleBuffer together make the control paint
    ''' through an off-screen buffer, which avoids flicker. ResizeRedraw invalidates the whole
    ''' control whenever its size changes.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie nach dem Aufruf von InitializeComponent() Initialisierungen hinzu.
        SetStyle(ControlStyles.UserPaint Or _
            ControlStyles.AllPaintingInWmPaint Or _
            ControlStyles.OptimizedDoubleBuffer Or _
            ControlStyles.ResizeRedraw _
            , True)

        ' Clear runs before the first draw so that DatenPfad points at the application folder
        ' before any Picture call. The first render then shows every number as zero, for example
        ' "0.00" or "0,00" depending on the current culture, and the heading as "()".
        Clear()
        Grafik_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Resets only the save folder to the application's directory. All displayed values are left as
    ''' they are.
    ''' </summary>
    Public Sub Clear()

        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath

    End Sub
    ''' <summary>
    ''' The only public way to redraw after changing properties. It rebuilds the whole bitmap rather
    ''' than updating single values.
    ''' </summary>
    Public Sub Aktualisieren()

        Grafik_Aktualisieren()

    End Sub
    ''' <summary>
    ''' The bitmap size does not depend on the control size. Fitting the image to the new size is
    ''' done by the PictureBox's Zoom mode, and this call simply rebuilds the same sheet.
    ''' </summary>
    Private Sub Bild_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Saves the image currently shown, which reflects the last redraw rather than the latest
    ''' property values. Any exception from Bild_speichern is caught and ignored, so the call
    ''' returns normally whether or not a file was written.
    ''' </summary>
    Public Sub Picture()

        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Warmwasser_Waerme_4701.Png", ImageFormat.Png)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Zusatz is appended to the file name through VB's &amp; operator, which converts the Single
    ''' using the current culture. For example, 2 gives "..._2.Png", while 1.5 gives "..._1.5.Png"
    ''' or "..._1,5.Png" depending on locale. As in the other overload, exceptions are swallowed.
    ''' </summary>
    Public Sub Picture(ByVal Zusatz As Single)

        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Warmwasser_Waerme_4701_" & Zusatz & ".Png", ImageFormat.Png)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds a completely new bitmap on every call and swaps it in at the end. If any step throws,
    ''' the catch discards the exception and the PictureBox keeps showing its previous image.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()

        Try

            Dim Schriftart_Ueberschrift As Font = New Font("Arial", 18, FontStyle.Regular)
            Dim Schriftart_Normal As Font = New Font("Arial", 14, FontStyle.Regular)
            Dim Schriftart_Name As Font = New Font("Arial", 7, FontStyle.Regular)

            Dim Pinsel_Schwarz As New SolidBrush(Color.Black)
            ' Every coordinate below is in pixels of this fixed 1260 x 870 canvas, not of the
            ' control. Changing this size without scaling the background and all positions would
            ' misalign the values with the printed layout.
            Dim Bitmap As New Bitmap(1260, 870, PixelFormat.Format32bppArgb)
            Dim Grafik As Graphics = Graphics.FromImage(Bitmap)

            Grafik.Clear(Color.White)
            Grafik.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            Grafik.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            Grafik.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' The resource image is stretched to exactly the canvas size, so the fixed text
            ' positions line up with its layout whatever the resource's native size is.
            Grafik.DrawImage(My.Resources.Ausdruck_WW_Waerme, 0, 0, 1260, 870)

            Dim Text As String

            Text = "(" & Steuerelement.Bezeichnung & ")"
            ' The heading is the only text drawn left-aligned from its x position. Everything else
            ' is centred on its x.
            Dim Zeichen_x As Single = 515
            Dim Zeichen_y As Single = 13
            Grafik.DrawString(Text, Schriftart_Ueberschrift, Pinsel_Schwarz, Zeichen_x, Zeichen_y)

            '
            ' Objektdaten
            '
            Text = FormatNumber(Steuerelement.Q_tw_m2, 2).ToString
            ' Values in this first column share x 630, and their rows step down by 41 px (190,
            ' 231, 272, 313, 354). FormatNumber rounds to the given number of decimals and groups
            ' digits according to the current culture.
            Zeichen_x = 630
            Zeichen_y = 190
            ' Centring: the draw position is x minus half the measured text width. For example, a
            ' text 60 px wide at x 630 starts at 600 and ends at 660, so values of different
            ' lengths stay centred under the background's column.
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.q_TW_ce, 2).ToString
            Zeichen_x = 630
            Zeichen_y = 231
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.q_TW_d, 2).ToString
            Zeichen_x = 630
            Zeichen_y = 272
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.q_TW_s, 2).ToString
            Zeichen_x = 630
            Zeichen_y = 313
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.q_TW_Outg, 2).ToString
            Zeichen_x = 630
            Zeichen_y = 354
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            ' From here down, values come in groups of three drawn at x 542, 630 and 718, one
            ' column each for the suffixes _1, _2 and _3. The Anteil and e rows use three
            ' decimals, and the rest use two.
            Text = FormatNumber(Steuerelement.Anteil_TW_g_1, 3).ToString
            Zeichen_x = 542
            Zeichen_y = 513
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.Anteil_TW_g_2, 3).ToString
            Zeichen_x = 630
            Zeichen_y = 513
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.Anteil_TW_g_3, 3).ToString
            Zeichen_x = 718
            Zeichen_y = 513
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.e_TW_g_1, 3).ToString
            Zeichen_x = 542
            Zeichen_y = 554
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.e_TW_g_2, 3).ToString
            Zeichen_x = 630
            Zeichen_y = 554
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.e_TW_g_3, 3).ToString
            Zeichen_x = 718
            Zeichen_y = 554
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.q_TW_E_1, 2).ToString
            Zeichen_x = 542
            Zeichen_y = 638
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.q_TW_E_2, 2).ToString
            Zeichen_x = 630
            Zeichen_y = 638
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.q_TW_E_3, 2).ToString
            Zeichen_x = 718
            Zeichen_y = 638
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            ' Names are drawn as given, without formatting and in the 7 pt font, so that longer
            ' labels fit between the columns. They are still centred on the same three x
            ' positions.
            Text = Steuerelement.q_TW_fP_Name_1
            Zeichen_x = 542
            Zeichen_y = 690
            Grafik.DrawString(Text, Schriftart_Name, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Name).Width * 0.5, Zeichen_y)
            Text = Steuerelement.q_TW_fP_Name_2
            Zeichen_x = 630
            Zeichen_y = 690
            Grafik.DrawString(Text, Schriftart_Name, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Name).Width * 0.5, Zeichen_y)
            Text = Steuerelement.q_TW_fP_Name_3
            Zeichen_x = 718
            Zeichen_y = 690
            Grafik.DrawString(Text, Schriftart_Name, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Name).Width * 0.5, Zeichen_y)

            ' The q_TW_fP row at y 727 sits between the names at y 690 and the q_TW_P row at y
            ' 775. All three rows share the same column positions.
            Text = FormatNumber(Steuerelement.q_TW_fP_1, 2).ToString
            Zeichen_x = 542
            Zeichen_y = 727
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.q_TW_fP_2, 2).ToString
            Zeichen_x = 630
            Zeichen_y = 727
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.q_TW_fP_3, 2).ToString
            Zeichen_x = 718
            Zeichen_y = 727
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.q_TW_P_1, 2).ToString
            Zeichen_x = 542
            Zeichen_y = 775
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.q_TW_P_2, 2).ToString
            Zeichen_x = 630
            Zeichen_y = 775
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)
            Text = FormatNumber(Steuerelement.q_TW_P_3, 2).ToString
            Zeichen_x = 718
            Zeichen_y = 775
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            '
            ' Ergebnisse
            '
            Text = FormatNumber(Steuerelement.Q_tw_m2, 2).ToString
            ' Results are drawn in a right-hand column centred on x 1081. Q_tw_m2 is shown twice,
            ' at y 190 on the left and at y 73 here. The rows at y 272, 313, 354, 638 and 775 line
            ' up with the matching left-hand rows of the same heights.
            Zeichen_x = 1081
            Zeichen_y = 73
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.ANutz, 2).ToString
            Zeichen_x = 1081
            Zeichen_y = 114
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.Q_tw, 2).ToString
            Zeichen_x = 1081
            Zeichen_y = 155
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.q_h_TW_d, 2).ToString
            Zeichen_x = 1081
            Zeichen_y = 272
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.q_h_TW_s, 2).ToString
            Zeichen_x = 1081
            Zeichen_y = 313
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            ' q_h_TW shares row y 354 with q_TW_Outg on the left, just as q_h_TW_d and q_h_TW_s
            ' share rows 272 and 313 with q_TW_d and q_TW_s.
            Text = FormatNumber(Steuerelement.q_h_TW, 2).ToString
            Zeichen_x = 1081
            Zeichen_y = 354
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            ' q_TW_E and q_TW_P are drawn on the same rows as their three-column counterparts,
            ' q_TW_E_1..3 at y 638 and q_TW_P_1..3 at y 775.
            Text = FormatNumber(Steuerelement.q_TW_E, 2).ToString
            Zeichen_x = 1081
            Zeichen_y = 638
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            Text = FormatNumber(Steuerelement.q_TW_P, 2).ToString
            Zeichen_x = 1081
            Zeichen_y = 775
            Grafik.DrawString(Text, Schriftart_Normal, Pinsel_Schwarz, Zeichen_x - Grafik.MeasureString(Text, Schriftart_Normal).Width * 0.5, Zeichen_y)

            ' The drawing objects are released once the text is finished. The Bitmap itself is
            ' kept, because it becomes the PictureBox's image.
            Grafik.Dispose()
            Pinsel_Schwarz.Dispose()
            Schriftart_Ueberschrift.Dispose()
            Schriftart_Normal.Dispose()
            Schriftart_Name.Dispose()

            ' The old image is captured first and disposed only after the new one is assigned.
            ' Disposing it before the swap could let the PictureBox repaint with an
            ' already-disposed image.
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = Bitmap
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom scales the 1260 x 870 sheet to fit the control while keeping its aspect ratio,
            ' so on a control of a different shape it may be surrounded by empty margins.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception

        End Try

    End Sub

End Class
