' A Windows Forms user control that renders a fixed diagram image with ventilation heat values
' printed onto it, and shows that image in a zoomed PictureBox. Each public property only stores
' its value in the private VarSE structure, so nothing redraws until Aktualisieren is called or
' the control is resized. Grafik_Aktualisieren builds a new 1260×870 bitmap over the background
' resource, writes every stored value at fixed coordinates, and swaps it into the PictureBox. The
' Picture overloads hand that current image and a path under DatenPfad\temp to Bild_speichern as a
' PNG.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Public Class Steuerelement_Lueftung_4701_Waerme
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Holds all displayed values. Because VarSE is a structure, the properties below change the
    ''' fields of this class's own copy directly. Singles start at zero and strings at Nothing until
    ''' they are set.
    ''' </summary>
    Dim Steuerelement As VarSE
    ''' <summary>
    ''' Like every property below, the setter stores the value only and does not redraw. ANutz is
    ''' printed centred at X 1074, Y 78 in the right-hand block.
    ''' </summary>
    Public Property ANutz() As Single
        Get
            Return Steuerelement.ANutz
        End Get
        Set(ByVal Value As Single)
            Steuerelement.ANutz = Value
        End Set
    End Property
    Public Property FGT() As Single
        Get
            Return Steuerelement.FGT
        End Get
        Set(ByVal Value As Single)
            Steuerelement.FGT = Value
        End Set
    End Property
    Public Property nA() As Single
        Get
            Return Steuerelement.nA
        End Get
        Set(ByVal Value As Single)
            Steuerelement.nA = Value
        End Set
    End Property
    Public Property fG() As Single
        Get
            Return Steuerelement.fG
        End Get
        Set(ByVal Value As Single)
            Steuerelement.fG = Value
        End Set
    End Property
    ''' <summary>
    ''' The WRG pair forms the first column at X 506: q_L_g_WRG on row Y 427 and e_L_g_WRG directly
    ''' below on row Y 468.
    ''' </summary>
    Public Property q_L_g_WRG() As Single
        Get
            Return Steuerelement.q_L_g_WRG
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_g_WRG = Value
        End Set
    End Property
    ''' <summary>
    ''' The WP values use column X 619 and the HR values use column X 732, in the same q row (427)
    ''' and e row (468) as WRG.
    ''' </summary>
    Public Property q_L_g_WP() As Single
        Get
            Return Steuerelement.q_L_g_WP
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_g_WP = Value
        End Set
    End Property
    Public Property q_L_g_HR() As Single
        Get
            Return Steuerelement.q_L_g_HR
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_g_HR = Value
        End Set
    End Property
    ''' <summary>
    ''' q_L_d, q_L_ce, q_h_n and q_h_L fill the q row (Y 427) at X 843, 959, 1074 and 1207 and have
    ''' no e value beneath them.
    ''' </summary>
    Public Property q_L_d() As Single
        Get
            Return Steuerelement.q_L_d
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_d = Value
        End Set
    End Property
    Public Property q_L_ce() As Single
        Get
            Return Steuerelement.q_L_ce
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_ce = Value
        End Set
    End Property
    Public Property q_h_n() As Single
        Get
            Return Steuerelement.q_h_n
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_h_n = Value
        End Set
    End Property
    Public Property q_h_L() As Single
        Get
            Return Steuerelement.q_h_L
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_h_L = Value
        End Set
    End Property
    Public Property e_L_g_WRG() As Single
        Get
            Return Steuerelement.e_L_g_WRG
        End Get
        Set(ByVal Value As Single)
            Steuerelement.e_L_g_WRG = Value
        End Set
    End Property

    Public Property e_L_g_WP() As Single
        Get
            Return Steuerelement.e_L_g_WP
        End Get
        Set(ByVal Value As Single)
            Steuerelement.e_L_g_WP = Value
        End Set
    End Property
    Public Property e_L_g_HR() As Single
        Get
            Return Steuerelement.e_L_g_HR
        End Get
        Set(ByVal Value As Single)
            Steuerelement.e_L_g_HR = Value
        End Set
    End Property
    ''' <summary>
    ''' The q_L_E_* and q_L_P_* values sit in the lower rows (Y 663 and Y 798). The WP and HR
    ''' columns are shared with the upper rows, and the totals q_L_E and q_L_P are printed at X
    ''' 1074.
    ''' </summary>
    Public Property q_L_E_WP() As Single
        Get
            Return Steuerelement.q_L_E_WP
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_E_WP = Value
        End Set
    End Property

    Public Property q_L_E_HR() As Single
        Get
            Return Steuerelement.q_L_E_HR
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_E_HR = Value
        End Set
    End Property

    Public Property q_L_E() As Single
        Get
            Return Steuerelement.q_L_E
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_E = Value
        End Set
    End Property

    Public Property q_L_g_fP_WP() As Single
        Get
            Return Steuerelement.q_L_g_fP_WP
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_g_fP_WP = Value
        End Set
    End Property

    Public Property q_L_g_fP_HR() As Single
        Get
            Return Steuerelement.q_L_g_fP_HR
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_g_fP_HR = Value
        End Set
    End Property
    Public Property q_L_P_WP() As Single
        Get
            Return Steuerelement.q_L_P_WP
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_P_WP = Value
        End Set
    End Property

    Public Property q_L_P_HR() As Single
        Get
            Return Steuerelement.q_L_P_HR
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_P_HR = Value
        End Set
    End Property

    Public Property q_L_P() As Single
        Get
            Return Steuerelement.q_L_P
        End Get
        Set(ByVal Value As Single)
            Steuerelement.q_L_P = Value
        End Set
    End Property

    ''' <summary>
    ''' The two name strings are printed as they are, without number formatting, in the 7-point font
    ''' on row Y 713 under their WP and HR columns.
    ''' </summary>
    Public Property q_L_fP_Name_WP() As String
        Get
            Return Steuerelement.q_L_fP_Name_WP
        End Get
        Set(ByVal Value As String)
            Steuerelement.q_L_fP_Name_WP = Value
        End Set
    End Property
    Public Property q_L_fP_Name_HR() As String
        Get
            Return Steuerelement.q_L_fP_Name_HR
        End Get
        Set(ByVal Value As String)
            Steuerelement.q_L_fP_Name_HR = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the base folder that both Picture overloads write into. Clear sets it to the
    ''' application directory.
    ''' </summary>
    Public Property DatenPfad() As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(ByVal Value As String)
            Steuerelement.DatenPfad = Value
        End Set
    End Property

    ''' <summary>
    ''' Printed in parentheses as the diagram title. A Nothing value gives "()" because VB's &amp;
    ''' operator treats Nothing as an empty string.
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            Return Steuerelement.Bezeichnung
        End Get
        Set(ByVal Value As String)
            Steuerelement.Bezeichnung = Value
        End Set
    End Property

    ''' <summary>
    ''' The constructor sets DatenPfad before the first draw. That draw shows every number as zero
    ''' with two decimals, because no values have been set yet.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Clear()
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Only DatenPfad is reset. All numeric values and names keep what was last assigned.
    ''' </summary>
    Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    ''' <summary>
    ''' The public way to redraw. Call it after setting properties, because the setters never
    ''' trigger a redraw themselves.
    ''' </summary>
    Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' The bitmap is rebuilt at its fixed 1260×870 size on every resize. The PictureBox's Zoom
    ''' mode, not this drawing code, fits it to the control.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Writes to DatenPfad\temp\Anlage_Lueftung_Waerme_4701.Png. Any exception is caught and
    ''' ignored, so the caller gets no sign of failure.
    ''' </summary>
    Sub Picture()
        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & "Anlage_Lueftung_Waerme_4701.Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Zusatz is turned into text using the current culture and added to the file name. For
    ''' example, 3 gives Anlage_Lueftung_Waerme_4701_3.Png. Exceptions are ignored, as in the
    ''' overload without a suffix.
    ''' </summary>
    Sub Picture(Zusatz As Single)
        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & "Anlage_Lueftung_Waerme_4701_" & Zusatz & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws onto a new bitmap instead of the displayed image, so the old image stays visible until
    ''' the finished one is assigned. If any step throws, the catch leaves the previous image in
    ''' place.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()

        Try
            Dim Schrift_Beschriftung As New Font("Arial", 18, FontStyle.Regular)
            Dim Schrift_Wert_E As New Font("Arial", 14, FontStyle.Regular)
            Dim Schrift_System As New Font("Arial", 7, FontStyle.Regular)
            Dim Schrift_Stift As New SolidBrush(Color.Black)
            ' All coordinates below are pixels in this fixed 1260×870 space, and they match the
            ' background resource stretched to the same size.
            Dim Bitmapzeichnung As New Bitmap(1260, 870, PixelFormat.Format32bppArgb)
            Dim Grafik As Graphics = Graphics.FromImage(Bitmapzeichnung)
            Grafik.Clear(Color.White)
            Grafik.CompositingQuality = CompositingQuality.HighQuality
            Grafik.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
            Grafik.SmoothingMode = SmoothingMode.HighQuality
            ' The background resource already contains the static diagram, and only the values are
            ' written over it.
            Grafik.DrawImage(My.Resources.Ausdruck_Lt_Waerme, 0, 0, 1260, 870)
            Dim Beschriftung As String
            Dim X As Single
            Dim Y As Single
            ' The title is the only left-aligned text. It starts at X 195, while every value is
            ' centred on its X coordinate.
            Beschriftung = "(" & Steuerelement.Bezeichnung & ")"
            X = 195
            Y = 70
            Grafik.DrawString(Beschriftung, Schrift_Beschriftung, Schrift_Stift, X, Y)


            'Jahreswerte
            Beschriftung = FormatNumber(Steuerelement.q_L_g_WRG, 2).ToString
            X = 506
            Y = 427
            ' Centring pattern used for each value: measure the width of the text in this font,
            ' then start half of it left of X. A string 60 pixels wide at X 506 therefore starts
            ' at 476.
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.e_L_g_WRG, 2).ToString
            X = 506
            Y = 468
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            'Jahreswerte Lueftung
            Beschriftung = FormatNumber(Steuerelement.q_L_g_WP, 2).ToString
            X = 619
            Y = 427
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.e_L_g_WP, 2).ToString
            X = 619
            Y = 468
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_L_g_HR, 2).ToString
            X = 732
            Y = 427
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.e_L_g_HR, 2).ToString
            X = 732
            Y = 468
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_L_d, 2).ToString
            X = 843
            Y = 427
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_L_ce, 2).ToString
            X = 959
            Y = 427
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_h_n, 2).ToString
            X = 1074
            Y = 427
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_h_L, 2).ToString
            X = 1207
            Y = 427
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)

            ' This row, like the rows at Y 753 and Y 798, uses only the WP and HR columns plus a
            ' total at X 1074.
            Beschriftung = FormatNumber(Steuerelement.q_L_E_WP, 2).ToString
            X = 619
            Y = 663
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_L_E_HR, 2).ToString
            X = 732
            Y = 663
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_L_E, 2).ToString
            X = 1074
            Y = 663
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)

            ' Uses the small font so that longer names fit inside the column width. Centring works
            ' the same way as for the numbers.
            Beschriftung = Steuerelement.q_L_fP_Name_WP
            X = 619
            Y = 713
            Grafik.DrawString(Beschriftung, Schrift_System, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_System).Width * 0.5), Y)
            Beschriftung = Steuerelement.q_L_fP_Name_HR
            X = 732
            Y = 713
            Grafik.DrawString(Beschriftung, Schrift_System, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_System).Width * 0.5), Y)

            Beschriftung = FormatNumber(Steuerelement.q_L_g_fP_WP, 2).ToString
            X = 619
            Y = 753
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_L_g_fP_HR, 2).ToString
            X = 732
            Y = 753
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)

            Beschriftung = FormatNumber(Steuerelement.q_L_P_WP, 2).ToString
            X = 619
            Y = 798
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_L_P_HR, 2).ToString
            X = 732
            Y = 798
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.q_L_P, 2).ToString
            X = 1074
            Y = 798
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)

            ' The four values at X 1074 are stacked 41 pixels apart, from Y 78 down to Y 201, at
            ' the top right of the diagram.
            Beschriftung = FormatNumber(Steuerelement.ANutz, 2).ToString
            X = 1074
            Y = 78
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.FGT, 2).ToString
            X = 1074
            Y = 119
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.nA, 2).ToString
            X = 1074
            Y = 160
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)
            Beschriftung = FormatNumber(Steuerelement.fG, 2).ToString
            X = 1074
            Y = 201
            Grafik.DrawString(Beschriftung, Schrift_Wert_E, Schrift_Stift, CSng(X - Grafik.MeasureString(Beschriftung, Schrift_Wert_E).Width * 0.5), Y)

            ' The drawing surface, fonts and brush are released once drawing is done. The bitmap
            ' itself is kept because the PictureBox will show it.
            Grafik.Dispose()
            Schrift_Beschriftung.Dispose()
            Schrift_Wert_E.Dispose()
            Schrift_System.Dispose()
            Schrift_Stift.Dispose()
            ' The old image is taken first, then the new one is assigned, and only then is the old
            ' one disposed. This way the PictureBox never refers to a disposed image.
            Dim Altbild As Image = PictureBox.Image
            PictureBox.Image = Bitmapzeichnung
            If Altbild IsNot Nothing Then Altbild.Dispose()
            ' Zoom scales the fixed-size bitmap to the control while keeping its aspect ratio.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception

        End Try
    End Sub

#Region "Zwischenspeicher"
    ''' <summary>
    ''' A value-type store for every property. All numbers are Single, and the DatenPfad,
    ''' Bezeichnung and name fields are strings.
    ''' </summary>
    Structure VarSE
        Dim DatenPfad As String
        Dim Bezeichnung As String
        Dim ANutz, FGT, nA, fG As Single
        Dim q_L_g_WRG As Single
        Dim q_L_g_WP, q_L_g_HR As Single
        Dim e_L_g_WRG As Single
        Dim e_L_g_WP, e_L_g_HR As Single
        Dim q_L_d As Single
        Dim q_L_ce, q_h_n As Single
        Dim q_h_L As Single
        Dim q_L_E_WP, q_L_E_HR, q_L_E As Single
        Dim q_L_g_fP_WP, q_L_g_fP_HR As Single
        Dim q_L_P_WP, q_L_P_HR, q_L_P As Single
        Dim q_L_fP_Name_WP, q_L_fP_Name_HR As String
    End Structure
#End Region

End Class
