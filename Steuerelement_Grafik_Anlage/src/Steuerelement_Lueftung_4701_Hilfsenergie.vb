''' <summary>
''' Fills a form image with nine stored values and shows the result scaled in the PictureBox.
''' Setters only store values in the VarSE structure. Grafik_Aktualisieren rebuilds the whole
''' bitmap, and it runs only on Aktualisieren, on a resize and in the constructor, so callers set
''' all values and then call Aktualisieren. Versatz moves the background and every value position
''' down together, while Versatz_Hoehe adds height to the canvas to make room for that shift. The
''' Picture overloads save the current image as PNG below DatenPfad\temp.
''' </summary>
Public Class Steuerelement_Lueftung_4701_Hilfsenergie
    ''' <summary>
    ''' Backing store for all properties. The numbers start at 0 and the strings at Nothing, so an
    ''' unset name is drawn as empty text.
    ''' </summary>
    Dim Steuerelement As VarSE
    Public Structure VarSE
        Dim DatenPfad As String
        ''' <summary>
        ''' Vertical shift in pixels that is added to the background's top and to every y_text.
        ''' </summary>
        Public Versatz As Single
        ''' <summary>
        ''' Extra canvas height in pixels, added to the base height of 870.
        ''' </summary>
        Public Versatz_Hoehe As Single

        Dim q_L_g_HE_WRG As Single
        Dim q_L_g_HE_WP As Single
        Dim q_L_g_HE_HR As Single
        Dim q_L_ce_HE As Single
        Dim q_L_d_HE As Single
        Dim q_L_HE_E As Single
        Dim q_L_HE_fP As Single
        Dim q_L_HE_P As Single
        Dim q_L_fP_Name_HE As String
    End Structure

    Public Property q_L_g_HE_WRG As Single
        Get
            Return Steuerelement.q_L_g_HE_WRG
        End Get
        Set(value As Single)
            Steuerelement.q_L_g_HE_WRG = value
        End Set
    End Property


    Public Property q_L_g_HE_WP As Single
        Get
            Return Steuerelement.q_L_g_HE_WP
        End Get
        Set(value As Single)
            Steuerelement.q_L_g_HE_WP = value
        End Set
    End Property


    Public Property q_L_g_HE_HR As Single
        Get
            Return Steuerelement.q_L_g_HE_HR
        End Get
        Set(value As Single)
            Steuerelement.q_L_g_HE_HR = value
        End Set
    End Property
    Public Property q_L_d_HE As Single
        Get
            Return Steuerelement.q_L_d_HE
        End Get
        Set(value As Single)
            Steuerelement.q_L_d_HE = value
        End Set
    End Property

    Public Property q_L_ce_HE As Single
        Get
            Return Steuerelement.q_L_ce_HE
        End Get
        Set(value As Single)
            Steuerelement.q_L_ce_HE = value
        End Set
    End Property
    Public Property q_L_HE_E As Single
        Get
            Return Steuerelement.q_L_HE_E
        End Get
        Set(value As Single)
            Steuerelement.q_L_HE_E = value
        End Set
    End Property

    Public Property q_L_HE_fP As Single
        Get
            Return Steuerelement.q_L_HE_fP
        End Get
        Set(value As Single)
            Steuerelement.q_L_HE_fP = value
        End Set
    End Property

    Public Property q_L_HE_P As Single
        Get
            Return Steuerelement.q_L_HE_P
        End Get
        Set(value As Single)
            Steuerelement.q_L_HE_P = value
        End Set
    End Property

    Public Property q_L_fP_Name_HE As String
        Get
            Return Steuerelement.q_L_fP_Name_HE
        End Get
        Set(value As String)
            Steuerelement.q_L_fP_Name_HE = value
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
    Public Property Versatz As Single
        Get
            Return Steuerelement.Versatz
        End Get
        Set(value As Single)
            Steuerelement.Versatz = value
        End Set
    End Property
    Public Property Versatz_Hoehe As Single
        Get
            Return Steuerelement.Versatz_Hoehe
        End Get
        Set(value As Single)
            Steuerelement.Versatz_Hoehe = value
        End Set
    End Property
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Turns on user painting with double buffering and a repaint on resize.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.UserPaint Or _
                    ControlStyles.OptimizedDoubleBuffer _
                    Or ControlStyles.ResizeRedraw, True)
        ' Sets DatenPfad before the first drawing, which shows the background with every value at
        ' 0,00 or 0.00 depending on culture.
        Clear()
        Grafik_Aktualisieren()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Public Sub Clear()
        ' Only the path is reset. The stored values are left unchanged.
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub
    Public Sub Aktualisieren()
        Me.Grafik_Aktualisieren()
    End Sub

    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The bitmap size depends on Versatz_Hoehe and not on the control size, so a resize only
        ' rescales it through Zoom.
        Grafik_Aktualisieren()
    End Sub

    Public Sub Picture()
        Try
            ' Errors from saving are swallowed, and the caller receives no indication of them.
            Bild_speichern(Me.PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Lueftung_Hilfsenergie_4701.Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Public Sub Picture(ByVal Zusatz As Single)
        Try
            ' Zusatz is converted with the current culture, so 1.5 becomes ..._4701_1,5.Png under
            ' German settings.
            Bild_speichern(Me.PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Lueftung_Hilfsenergie_4701_" & Zusatz & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub Grafik_Aktualisieren()
        Try
            Dim Schriftart As New Font("Arial", 14, FontStyle.Regular)
            Dim Schriftart_Legende As New Font("Arial", 7, FontStyle.Regular)
            Dim Schreibfarbe As New SolidBrush(Color.Black)
            ' Example: Versatz_Hoehe 40 gives a 1260x910 bitmap. CInt rounds a fractional height
            ' to the nearest integer.
            Dim bmp As New Bitmap(1260, CInt(870 + Steuerelement.Versatz_Hoehe), System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim gr As Graphics = Graphics.FromImage(bmp)
            gr.Clear(Color.White)
            gr.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
            gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
            ' The background is always drawn at 1260x870 with its top at y = Versatz. With Versatz
            ' 40 and Versatz_Hoehe 40 it exactly fills the canvas, and a Versatz larger than
            ' Versatz_Hoehe cuts off its lower part.
            gr.DrawImage(My.Resources.Ausdruck_Lt_Hilfsenergie, 0, 0 + Steuerelement.Versatz, 1260, 870)
            Dim text As String
            'Lüftungsanlage Hilfsenergie  7.4
            Dim x_text As Single
            Dim y_text As Single

            ' FormatNumber rounds to two decimals in the current culture and groups thousands, so
            ' 3.456 becomes 3.46, or 3,46 with German settings.
            text = FormatNumber(Steuerelement.q_L_g_HE_WRG, 2).ToString
            x_text = 506
            y_text = 382 + Steuerelement.Versatz
            ' Centres the text on x_text by subtracting half its measured width: a 50 px wide
            ' string at 506 starts at 481. y_text is the top edge of the text.
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)
            text = FormatNumber(Steuerelement.q_L_g_HE_WP, 2).ToString
            ' Same row, 113 px to the right. The three columns at 506, 619 and 732 are evenly
            ' spaced.
            x_text = 619
            y_text = 382 + Steuerelement.Versatz
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)
            text = FormatNumber(Steuerelement.q_L_g_HE_HR, 2).ToString
            x_text = 732
            y_text = 382 + Steuerelement.Versatz
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)
            'Mehrbedarf durch Lüftungs-Wärmeerzeuger-Kältebedarf für Kühlzwecke (7.4.4)
            text = FormatNumber(Steuerelement.q_L_ce_HE, 2).ToString
            ' From here on the single values use the middle column at x 619, with rows at y 531,
            ' 572, 661, 706, 756 and 796 before Versatz.
            x_text = 619
            y_text = 531 + Steuerelement.Versatz
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)
            'Destillation (7.4.5)
            text = FormatNumber(Steuerelement.q_L_d_HE, 2).ToString
            x_text = 619
            y_text = 572 + Steuerelement.Versatz
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)
            'Gesamtaufwand für Hilfsenergie (q_L_HE_E) 'Justiert 7.4.6
            text = FormatNumber(Steuerelement.q_L_HE_E, 2).ToString
            x_text = 619
            y_text = 661 + Steuerelement.Versatz
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)
            'Gesamtaufwand für Hilfsenergie (q_L_HE_E)
            text = FormatNumber(Steuerelement.q_L_HE_E, 2).ToString
            ' q_L_HE_E is drawn a second time on the same row, in the right-hand column at x 1074.
            x_text = 1074
            y_text = 661 + Steuerelement.Versatz
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)
            'anrechenbare Primärenergieeinsparung -q_L_fP    
            text = Steuerelement.q_L_fP_Name_HE
            x_text = 619
            y_text = 706 + Steuerelement.Versatz
            ' Measured with the same 7 pt legend font it is drawn with, so the centring matches
            ' the smaller text.
            gr.DrawString(text, Schriftart_Legende, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart_Legende).Width * 0.5), y_text)

            text = FormatNumber(Steuerelement.q_L_HE_fP, 2).ToString
            x_text = 619
            y_text = 756 + Steuerelement.Versatz
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)

            'Anrechenbarer Hilfsenergiebedarf (q_L_HE_P)
            text = FormatNumber(Steuerelement.q_L_HE_P, 2).ToString
            x_text = 619
            y_text = 796 + Steuerelement.Versatz
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)

            ' q_L_HE_P is also repeated in the right-hand column, matching the second copy of
            ' q_L_HE_E.
            text = FormatNumber(Steuerelement.q_L_HE_P, 2).ToString
            x_text = 1074
            y_text = 796 + Steuerelement.Versatz
            gr.DrawString(text, Schriftart, Schreibfarbe, CSng(x_text - gr.MeasureString(text, Schriftart).Width * 0.5), y_text)


            ' The Graphics object, fonts and brush are released once drawing is finished. The
            ' bitmap itself is kept because the PictureBox displays it.
            gr.Dispose()
            Schriftart.Dispose()
            Schriftart_Legende.Dispose()
            Schreibfarbe.Dispose()
            ' Swaps first and disposes the previous bitmap afterwards, so the control never shows
            ' a disposed image.
            Dim altesBild As Image = Me.PictureBox.Image
            Me.PictureBox.Image = bmp
            If altesBild IsNot Nothing Then altesBild.Dispose()
            Me.PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception
            ' Any failure leaves the previous image on screen without reporting the error.
            Exit Sub
        End Try
    End Sub
End Class
