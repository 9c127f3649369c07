' Shows auxiliary-energy figures for domestic hot water as numbers on a fixed background diagram,
' rendered into the control's PictureBox and optionally saved as a PNG. The public properties only
' read and write one private VarSE structure, so every value lives in that structure.
' Grafik_Aktualisieren turns the structure into a new bitmap. It runs on construction, on each
' resize and when Aktualisieren is called. Setting a property alone changes nothing on screen.
' Picture saves whatever bitmap the PictureBox currently shows, so it should follow an
' Aktualisieren call.
Imports System
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Windows.Forms.Control

Public Class Steuerelement_Warmwasser_4701_Hilfsenergie
    ''' <summary>
    ''' Single store for all displayed values and layout settings; the properties below pass
    ''' straight through to its fields.
    ''' </summary>
    Private Steuerelement As VarSE

#Region "Deklarationen"
    ''' <summary>
    ''' Plain pass-through; the drawing is not refreshed here, so callers set all values and then
    ''' call Aktualisieren.
    ''' </summary>
    Public Property q_TW_ce_HE As Single
        Get
            Return Steuerelement.q_TW_ce_HE
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_TW_ce_HE = Value
        End Set
    End Property

    Public Property q_TW_d_HE As Single
        Get
            Return Steuerelement.q_TW_d_HE
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_TW_d_HE = Value
        End Set
    End Property

    Public Property q_TW_s_HE As Single
        Get
            Return Steuerelement.q_TW_s_HE
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_TW_s_HE = Value
        End Set
    End Property

    Public Property Anteil_TW_g_1 As Single
        Get
            Return Steuerelement.Anteil_TW_g_1
        End Get
        Set(ByVal Value As Single)
            Steuerelement.Anteil_TW_g_1 = Value
        End Set
    End Property

    Public Property Anteil_TW_g_2 As Single
        Get
            Return Steuerelement.Anteil_TW_g_2
        End Get
        Set(ByVal Value As Single)
            Steuerelement.Anteil_TW_g_2 = Value
        End Set
    End Property

    Public Property Anteil_TW_g_3 As Single
        Get
            Return Steuerelement.Anteil_TW_g_3
        End Get
        Set(ByVal Value As Single)
            Steuerelement.Anteil_TW_g_3 = Value
        End Set
    End Property

    Public Property q_TW_g_HE_1 As Single
        Get
            Return Steuerelement.q_TW_g_HE_1
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_TW_g_HE_1 = Value
        End Set
    End Property

    Public Property q_TW_g_HE_2 As Single
        Get
            Return Steuerelement.q_TW_g_HE_2
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_TW_g_HE_2 = Value
        End Set
    End Property

    Public Property q_TW_g_HE_3 As Single
        Get
            Return Steuerelement.q_TW_g_HE_3
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_TW_g_HE_3 = Value
        End Set
    End Property

    Public Property q_TW_HE_E As Single
        Get
            Return Steuerelement.q_TW_HE_E
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_TW_HE_E = Value
        End Set
    End Property

    Public Property q_TW_HE_fP As Single
        Get
            Return Steuerelement.q_TW_HE_fP
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_TW_HE_fP = Value
        End Set
    End Property

    Public Property q_TW_HE_P As Single
        Get
            Return Steuerelement.q_TW_HE_P
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_TW_HE_P = Value
        End Set
    End Property

    ''' <summary>
    ''' Caption text drawn unformatted in the small 7-point font between the values below it.
    ''' </summary>
    Public Property q_TW_fP_Name_HE As String
        Get
            Return Steuerelement.q_TW_fP_Name_HE
        End Get
        Set(ByVal Value As String)
            Steuerelement.q_TW_fP_Name_HE = Value
        End Set
    End Property

    ''' <summary>
    ''' Base folder for Picture; the files go into its temp subfolder.
    ''' </summary>
    Public Property DatenPfad As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(ByVal Value As String)
            Steuerelement.DatenPfad = Value
        End Set
    End Property

    ''' <summary>
    ''' Vertical shift in pixels applied to the background image and to every text position alike,
    ''' so the labels stay aligned with the diagram.
    ''' </summary>
    Public Property Versatz As Single
        Get
            Return Steuerelement.Versatz
        End Get
        Set(ByVal Value As Single)
            Steuerelement.Versatz = Value
        End Set
    End Property

    ''' <summary>
    ''' Added to the 870-pixel bitmap height so a shifted diagram still fits, e.g. Versatz 50 with
    ''' Versatz_Hoehe 50 gives a 1260 x 920 bitmap.
    ''' </summary>
    Public Property Versatz_Hoehe As Single
        Get
            Return Steuerelement.Versatz_Hoehe
        End Get
        Set(ByVal Value As Single)
            Steuerelement.Versatz_Hoehe = Value
        End Set
    End Property

    ''' <summary>
    ''' Being a structure, the Steuerelement field holds these values inline, and the properties
    ''' change them in place.
    ''' </summary>
    Structure VarSE
        Dim DatenPfad As String
        Dim Versatz As Single
        Dim Versatz_Hoehe As Single

        Dim q_TW_ce_HE As Single
        Dim q_TW_d_HE As Single
        Dim q_TW_s_HE As Single
        Dim q_TW_Outg_HE As Single

        Dim Anteil_TW_g_1 As Single
        Dim Anteil_TW_g_2 As Single
        Dim Anteil_TW_g_3 As Single

        Dim q_TW_g_HE_1 As Single
        Dim q_TW_g_HE_2 As Single
        Dim q_TW_g_HE_3 As Single

        Dim q_TW_HE_E As Single
        Dim q_TW_HE_fP As Single
        Dim q_TW_HE_P As Single

        Dim q_TW_fP_Name_HE As String
    End Structure
#End Region

#Region "Initialize"
    ''' <summary>
    ''' The style flags make the control draw itself double-buffered and repaint on resize. Clear
    ''' must run before the first drawing so DatenPfad is set.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem Aufruf der InitializeComponent()-Methode hinzu.
        Me.SetStyle(ControlStyles.UserPaint Or _
                    ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.OptimizedDoubleBuffer Or _
                    ControlStyles.ResizeRedraw, True)
        Clear()
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Resets only the data path to the application folder; the numeric values and offsets keep
    ''' their current contents.
    ''' </summary>
    Public Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    ''' <summary>
    ''' Public way to redraw after changing properties.
    ''' </summary>
    Public Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub
#End Region

#Region "Bildroutinen"
    ''' <summary>
    ''' Rebuilds the whole bitmap at each resize, even though the bitmap size does not depend on the
    ''' control size.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Writes DatenPfad\temp\Anlage_Warmwasser_Hilfsenergie_4701.Png. Any exception, for example
    ''' when no image exists yet, is swallowed with no feedback.
    ''' </summary>
    Public Sub Picture()
        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & "Anlage_Warmwasser_Hilfsenergie_4701" & ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Zusatz is appended after an underscore using the current culture's number format, so 2.5
    ''' yields ..._4701_2.5.Png or ..._4701_2,5.Png depending on the system settings.
    ''' </summary>
    Public Sub Picture(ByVal Zusatz As Single)
        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & "Anlage_Warmwasser_Hilfsenergie_4701_" & Zusatz & ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Grafik"
    ''' <summary>
    ''' Builds a fresh bitmap from scratch on every call. Any exception leaves the previous image in
    ''' place without reporting.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Try
            Dim myFont As New Font("Arial", 14, FontStyle.Regular)
            Dim myFont_Klein As New Font("Arial", 7, FontStyle.Regular)
            Dim myBrush As New SolidBrush(Color.Black)

            ' The height is converted with CType, which rounds a fractional Versatz_Hoehe. If the
            ' result is zero or negative, the Bitmap constructor throws and the catch keeps the
            ' old image.
            Dim Bild_Anlage As New Bitmap(1260, CType(870.0F + Steuerelement.Versatz_Hoehe, Integer), PixelFormat.Format32bppArgb)

            Dim Grafik As Graphics = Graphics.FromImage(Bild_Anlage)
            Grafik.Clear(Color.White)
            Grafik.CompositingQuality = CompositingQuality.HighQuality
            Grafik.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            Grafik.SmoothingMode = SmoothingMode.HighQuality
            ' The background is always stretched to 1260 x 870, so the fixed text coordinates
            ' below match it whatever size the resource has.
            Grafik.DrawImage(My.Resources.Ausdruck_WW_Hilfsenergie, 0.0F, 0.0F + Steuerelement.Versatz, 1260.0F, 870.0F)

            Dim Text As String
            Dim X As Single
            Dim Y As Single

            ' FormatNumber applies the current culture's digit grouping and decimal separator.
            ' Here it rounds to two decimals, e.g. 1234.567 becomes 1,234.57 in an English
            ' culture.
            Text = FormatNumber(Steuerelement.q_TW_ce_HE, 2).ToString
            X = 630 : Y = 186 + Steuerelement.Versatz
            ' Centers the text on X by subtracting half its measured width. A 60-pixel wide string
            ' at X 630 is drawn from 600 to 660.
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_d_HE, 2).ToString
            X = 630 : Y = 227 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_s_HE, 2).ToString
            X = 630 : Y = 268 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            ' The three shares use three decimals and sit in columns at X 542, 630 and 718; the
            ' rows below reuse the same columns per index.
            Text = FormatNumber(Steuerelement.Anteil_TW_g_1, 3).ToString
            X = 542 : Y = 431 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.Anteil_TW_g_2, 3).ToString
            X = 630 : Y = 431 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.Anteil_TW_g_3, 3).ToString
            X = 718 : Y = 431 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_g_HE_1, 3).ToString
            X = 542 : Y = 472 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_g_HE_2, 3).ToString
            X = 630 : Y = 472 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_g_HE_3, 3).ToString
            X = 718 : Y = 472 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            ' The third row is computed here and not stored: value times share per column, e.g.
            ' q_TW_g_HE_1 1.2 with Anteil_TW_g_1 0.5 shows 0.600.
            Text = FormatNumber(Steuerelement.q_TW_g_HE_1 * Steuerelement.Anteil_TW_g_1, 3).ToString
            X = 542 : Y = 513 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_g_HE_2 * Steuerelement.Anteil_TW_g_2, 3).ToString
            X = 630 : Y = 513 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_g_HE_3 * Steuerelement.Anteil_TW_g_3, 3).ToString
            X = 718 : Y = 513 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            ' q_TW_HE_E appears twice, here with three decimals in the center column and further
            ' down with two decimals at X 1081.
            Text = FormatNumber(Steuerelement.q_TW_HE_E, 3).ToString
            X = 630 : Y = 595 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            ' Measured with the small font so the centering matches the font actually used to
            ' draw.
            Text = Steuerelement.q_TW_fP_Name_HE
            X = 630 : Y = 645 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont_Klein, myBrush, X - Grafik.MeasureString(Text, myFont_Klein).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_HE_fP, 2).ToString
            X = 630 : Y = 690 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_HE_P, 3).ToString
            X = 630 : Y = 734 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            ' Right-hand column repeats the E and P totals from rows 595 and 734, rounded to two
            ' decimals.
            Text = FormatNumber(Steuerelement.q_TW_HE_E, 2).ToString
            X = 1081 : Y = 595 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            Text = FormatNumber(Steuerelement.q_TW_HE_P, 2).ToString
            X = 1081 : Y = 734 + Steuerelement.Versatz
            Grafik.DrawString(Text, myFont, myBrush, X - Grafik.MeasureString(Text, myFont).Width * 0.5 / 1, Y)

            ' Drawing objects are released only on this success path.
            Grafik.Dispose()
            myFont.Dispose()
            myFont_Klein.Dispose()
            myBrush.Dispose()
            ' The old image is disposed only after the PictureBox holds the new one, so the
            ' control never displays an already disposed bitmap.
            Dim Altes_Bild As Image = PictureBox.Image
            PictureBox.Image = Bild_Anlage
            If Altes_Bild IsNot Nothing Then Altes_Bild.Dispose()
            ' Zoom scales the fixed-size bitmap to the control while keeping its aspect ratio.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
