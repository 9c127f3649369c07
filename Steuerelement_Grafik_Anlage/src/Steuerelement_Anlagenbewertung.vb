' Renders a fixed 1260 by 1890 pixel report sheet: a background table image from the resources is
' drawn first, then each value held by the control is written at a hard-coded pixel position on
' top of it. The result is shown in the PictureBox and can be saved as a PNG under DatenPfad\temp.
' Every property reads and writes one field of the single private structure Steuerelement, and
' none of them triggers drawing. After changing values, a caller must call Aktualisieren (or the
' control must be resized) before the picture reflects them. Picture only saves the image that was
' last drawn, so to export current data the order is: set the properties, call Aktualisieren, then
' call Picture.
Imports System.ComponentModel
Imports System.Drawing.Imaging

Public Class Steuerelement_Anlagenbewertung

    ''' <summary>
    ''' One field per property of the control. A new instance holds Nothing in every String and 0 in
    ''' every Single until a caller assigns them. The only field filled automatically is DatenPfad,
    ''' which Clear sets.
    ''' </summary>
    Public Structure VarSE
        Public DatenPfad As String
        Public Bezeichnung As String
        Public Ort As String
        Public Strasse As String
        Public Gemarkung As String
        Public Flurstueck As String
        Public ANutz As Single
        Public tHP As Single
        Public Q_tw As Single
        Public Q_tw_m2 As Single
        Public Q_h As Single
        Public Q_h_m2 As Single
        Public Beschreibung_Hz_ce As String
        Public Beschreibung_Hz_d As String
        Public Beschreibung_Hz_s As String
        Public Beschreibung_TW_ce As String
        Public Beschreibung_TW_d As String
        Public Beschreibung_TW_s As String
        Public Beschreibung_Lt_ce As String
        Public Beschreibung_Lt_d As String
        Public Anteil_Hz_1 As Single
        Public Anteil_Hz_2 As Single
        Public Anteil_Hz_3 As Single
        Public Anteil_TW_1 As Single
        Public Anteil_TW_2 As Single
        Public Anteil_TW_3 As Single
        Public Beschreibung_Hz_1_g As String
        Public Beschreibung_Hz_2_g As String
        Public Beschreibung_Hz_3_g As String
        Public Beschreibung_TW_1_g As String
        Public Beschreibung_TW_2_g As String
        Public Beschreibung_TW_3_g As String
        Public Q_h_TW As Single
        Public Q_h_H As Single
        Public Q_h_L As Single
        Public Energietraeger_Name_1 As String
        Public Energietraeger_Name_2 As String
        Public Energietraeger_Name_3 As String
        Public Energietraeger_EE_1 As Single
        Public Energietraeger_EE_2 As Single
        Public Energietraeger_EE_3 As Single
        Public Energietraeger_EE_HE As Single
        Public Energietraeger_PE_1 As Single
        Public Energietraeger_PE_2 As Single
        Public Energietraeger_PE_3 As Single
        Public Energietraeger_PE_HE As Single
        Public EE_Gesamt As Single
        Public PE_Gesamt As Single
        Public PE_m2_Gesamt As Single
        Public AAZ As Single
    End Structure
    ''' <summary>
    ''' This is the only state the control keeps besides the displayed image. It is a structure held
    ''' in a field rather than a property, so statements such as Steuerelement.Ort = value change
    ''' the stored copy in place instead of a temporary copy.
    ''' </summary>
    Private Steuerelement As VarSE

    ''' <summary>
    ''' DatenPfad is not drawn. It is the base folder that both Picture overloads append "\temp\"
    ''' and a file name to. Clear sets it to the application directory.
    ''' </summary>
    Property DatenPfad() As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(ByVal value As String)
            Steuerelement.DatenPfad = value
        End Set
    End Property
    Property Bezeichnung() As String
        Get
            Return Steuerelement.Bezeichnung
        End Get
        Set(ByVal value As String)
            Steuerelement.Bezeichnung = value
        End Set
    End Property
    Property Ort() As String
        Get
            Return Steuerelement.Ort
        End Get
        Set(ByVal value As String)
            Steuerelement.Ort = value
        End Set
    End Property
    Property Strasse() As String
        Get
            Return Steuerelement.Strasse
        End Get
        Set(ByVal value As String)
            Steuerelement.Strasse = value
        End Set
    End Property
    Property Gemarkung() As String
        Get
            Return Steuerelement.Gemarkung
        End Get
        Set(ByVal value As String)
            Steuerelement.Gemarkung = value
        End Set
    End Property
    Property Flurstueck() As String
        Get
            Return Steuerelement.Flurstueck
        End Get
        Set(ByVal value As String)
            Steuerelement.Flurstueck = value
        End Set
    End Property

    ''' <summary>
    ''' The numeric properties are stored exactly as given. Rounding happens only at draw time
    ''' through FormatNumber, with a fixed number of decimals per field: for example ANutz shows two
    ''' decimals and tHP none.
    ''' </summary>
    Property ANutz As Single
        Get
            Return Steuerelement.ANutz
        End Get
        Set(ByVal value As Single)
            Steuerelement.ANutz = value
        End Set
    End Property
    Property tHP As Single
        Get
            Return Steuerelement.tHP
        End Get
        Set(ByVal value As Single)
            Steuerelement.tHP = value
        End Set
    End Property
    Property Q_tw As Single
        Get
            Return Steuerelement.Q_tw
        End Get
        Set(ByVal value As Single)
            Steuerelement.Q_tw = value
        End Set
    End Property
    Property Q_tw_m2 As Single
        Get
            Return Steuerelement.Q_tw_m2
        End Get
        Set(ByVal value As Single)
            Steuerelement.Q_tw_m2 = value
        End Set
    End Property
    Property Q_h As Single
        Get
            Return Steuerelement.Q_h
        End Get
        Set(ByVal value As Single)
            Steuerelement.Q_h = value
        End Set
    End Property
    Property Q_h_m2 As Single
        Get
            Return Steuerelement.Q_h_m2
        End Get
        Set(ByVal value As Single)
            Steuerelement.Q_h_m2 = value
        End Set
    End Property
    ''' <summary>
    ''' These description texts are drawn inside fixed-size boxes that wrap them. Text that does not
    ''' fit the box height is cut off at the last whole line.
    ''' </summary>
    Property Beschreibung_Hz_ce() As String
        Get
            Return Steuerelement.Beschreibung_Hz_ce
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_Hz_ce = value
        End Set
    End Property
    Property Beschreibung_Hz_d() As String
        Get
            Return Steuerelement.Beschreibung_Hz_d
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_Hz_d = value
        End Set
    End Property
    Property Beschreibung_Hz_s() As String
        Get
            Return Steuerelement.Beschreibung_Hz_s
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_Hz_s = value
        End Set
    End Property
    Property Beschreibung_TW_ce() As String
        Get
            Return Steuerelement.Beschreibung_TW_ce
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_TW_ce = value
        End Set
    End Property
    Property Beschreibung_TW_d() As String
        Get
            Return Steuerelement.Beschreibung_TW_d
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_TW_d = value
        End Set
    End Property
    Property Beschreibung_TW_s() As String
        Get
            Return Steuerelement.Beschreibung_TW_s
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_TW_s = value
        End Set
    End Property
    Property Beschreibung_Lt_ce() As String
        Get
            Return Steuerelement.Beschreibung_Lt_ce
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_Lt_ce = value
        End Set
    End Property
    Property Beschreibung_Lt_d() As String
        Get
            Return Steuerelement.Beschreibung_Lt_d
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_Lt_d = value
        End Set
    End Property
    ''' <summary>
    ''' The six share values are printed with two decimals. Nothing here checks that they lie in any
    ''' range or add up to a total.
    ''' </summary>
    Property Anteil_Hz_1 As Single
        Get
            Return Steuerelement.Anteil_Hz_1
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anteil_Hz_1 = value
        End Set
    End Property
    Property Anteil_Hz_2 As Single
        Get
            Return Steuerelement.Anteil_Hz_2
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anteil_Hz_2 = value
        End Set
    End Property
    Property Anteil_Hz_3 As Single
        Get
            Return Steuerelement.Anteil_Hz_3
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anteil_Hz_3 = value
        End Set
    End Property
    Property Anteil_TW_1 As Single
        Get
            Return Steuerelement.Anteil_TW_1
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anteil_TW_1 = value
        End Set
    End Property
    Property Anteil_TW_2 As Single
        Get
            Return Steuerelement.Anteil_TW_2
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anteil_TW_2 = value
        End Set
    End Property
    Property Anteil_TW_3 As Single
        Get
            Return Steuerelement.Anteil_TW_3
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anteil_TW_3 = value
        End Set
    End Property
    Property Beschreibung_Hz_1_g() As String
        Get
            Return Steuerelement.Beschreibung_Hz_1_g
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_Hz_1_g = value
        End Set
    End Property
    Property Beschreibung_Hz_2_g() As String
        Get
            Return Steuerelement.Beschreibung_Hz_2_g
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_Hz_2_g = value
        End Set
    End Property
    Property Beschreibung_Hz_3_g() As String
        Get
            Return Steuerelement.Beschreibung_Hz_3_g
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_Hz_3_g = value
        End Set
    End Property
    Property Beschreibung_TW_1_g() As String
        Get
            Return Steuerelement.Beschreibung_TW_1_g
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_TW_1_g = value
        End Set
    End Property
    Property Beschreibung_TW_2_g() As String
        Get
            Return Steuerelement.Beschreibung_TW_2_g
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_TW_2_g = value
        End Set
    End Property
    Property Beschreibung_TW_3_g() As String
        Get
            Return Steuerelement.Beschreibung_TW_3_g
        End Get
        Set(ByVal value As String)
            Steuerelement.Beschreibung_TW_3_g = value
        End Set
    End Property
    Property Q_h_TW As Single
        Get
            Return Steuerelement.Q_h_TW
        End Get
        Set(ByVal value As Single)
            Steuerelement.Q_h_TW = value
        End Set
    End Property
    Property Q_h_H As Single
        Get
            Return Steuerelement.Q_h_H
        End Get
        Set(ByVal value As Single)
            Steuerelement.Q_h_H = value
        End Set
    End Property
    Property Q_h_L As Single
        Get
            Return Steuerelement.Q_h_L
        End Get
        Set(ByVal value As Single)
            Steuerelement.Q_h_L = value
        End Set
    End Property
    Property Energietraeger_Name_1() As String
        Get
            Return Steuerelement.Energietraeger_Name_1
        End Get
        Set(ByVal value As String)
            Steuerelement.Energietraeger_Name_1 = value
        End Set
    End Property
    Property Energietraeger_Name_2() As String
        Get
            Return Steuerelement.Energietraeger_Name_2
        End Get
        Set(ByVal value As String)
            Steuerelement.Energietraeger_Name_2 = value
        End Set
    End Property
    Property Energietraeger_Name_3() As String
        Get
            Return Steuerelement.Energietraeger_Name_3
        End Get
        Set(ByVal value As String)
            Steuerelement.Energietraeger_Name_3 = value
        End Set
    End Property
    Property Energietraeger_EE_1 As Single
        Get
            Return Steuerelement.Energietraeger_EE_1
        End Get
        Set(ByVal value As Single)
            Steuerelement.Energietraeger_EE_1 = value
        End Set
    End Property
    Property Energietraeger_EE_2 As Single
        Get
            Return Steuerelement.Energietraeger_EE_2
        End Get
        Set(ByVal value As Single)
            Steuerelement.Energietraeger_EE_2 = value
        End Set
    End Property
    Property Energietraeger_EE_3 As Single
        Get
            Return Steuerelement.Energietraeger_EE_3
        End Get
        Set(ByVal value As Single)
            Steuerelement.Energietraeger_EE_3 = value
        End Set
    End Property
    Property Energietraeger_EE_HE As Single
        Get
            Return Steuerelement.Energietraeger_EE_HE
        End Get
        Set(ByVal value As Single)
            Steuerelement.Energietraeger_EE_HE = value
        End Set
    End Property
    Property Energietraeger_PE_1 As Single
        Get
            Return Steuerelement.Energietraeger_PE_1
        End Get
        Set(ByVal value As Single)
            Steuerelement.Energietraeger_PE_1 = value
        End Set
    End Property
    Property Energietraeger_PE_2 As Single
        Get
            Return Steuerelement.Energietraeger_PE_2
        End Get
        Set(ByVal value As Single)
            Steuerelement.Energietraeger_PE_2 = value
        End Set
    End Property
    Property Energietraeger_PE_3 As Single
        Get
            Return Steuerelement.Energietraeger_PE_3
        End Get
        Set(ByVal value As Single)
            Steuerelement.Energietraeger_PE_3 = value
        End Set
    End Property
    Property Energietraeger_PE_HE As Single
        Get
            Return Steuerelement.Energietraeger_PE_HE
        End Get
        Set(ByVal value As Single)
            Steuerelement.Energietraeger_PE_HE = value
        End Set
    End Property
    Property EE_Gesamt() As Single
        Get
            Return Steuerelement.EE_Gesamt
        End Get
        Set(ByVal value As Single)
            Steuerelement.EE_Gesamt = value
        End Set
    End Property
    Property PE_Gesamt() As Single
        Get
            Return Steuerelement.PE_Gesamt
        End Get
        Set(ByVal value As Single)
            Steuerelement.PE_Gesamt = value
        End Set
    End Property
    Property PE_m2_Gesamt() As Single
        Get
            Return Steuerelement.PE_m2_Gesamt
        End Get
        Set(ByVal value As Single)
            Steuerelement.PE_m2_Gesamt = value
        End Set
    End Property
    Property AAZ As Single
        Get
            Return Steuerelement.AAZ
        End Get
        Set(ByVal value As Single)
            Steuerelement.AAZ = value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent has to run before Grafik_Aktualisieren, because the redraw assigns its
    ''' bitmap to PictureBox. The SetStyle flags make the control paint itself through a double
    ''' buffer, and ResizeRedraw forces a repaint whenever the size changes. Clear runs before the
    ''' first drawing so that DatenPfad already has a value if Picture is called right after
    ''' construction. The first drawing shows the template with empty texts and zeros, because no
    ''' properties have been set yet.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Flackern eliminieren
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ' Bildpuffer bereinigen
        Clear()
        ' Grafik erzeugen
        Grafik_Aktualisieren()
    End Sub


    ''' <summary>
    ''' Only DatenPfad is reset. All other values keep whatever was assigned before, and the picture
    ''' is not redrawn.
    ''' </summary>
    Public Sub Clear()
        ' Mit dem Programmpfad vorbelegen
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    ''' <summary>
    ''' The public way to redraw after properties have changed. It rebuilds the whole bitmap from
    ''' the current values.
    ''' </summary>
    Public Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' The bitmap is always 1260 by 1890 pixels, whatever the control size. This redraw therefore
    ''' produces the same picture, and fitting it to the new size is left to the Zoom mode set at
    ''' the end of Grafik_Aktualisieren.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Passes the currently displayed image and a fixed file name to Bild_speichern. Any exception,
    ''' for example a missing temp folder, is caught and ignored, so the caller gets no signal when
    ''' no file was written.
    ''' </summary>
    Public Sub Picture()
        Try
            ' In Datei schreiben
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Bewertung_4701.Png", ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Zusatz is joined to the name with &amp;, which converts the Single using the current
    ''' culture. Zusatz = 3 gives "Anlage_Bewertung_4701_3.Png", while 2.5 becomes "2,5" under a
    ''' German culture. Failures are swallowed here as well.
    ''' </summary>
    Public Sub Picture(ByVal Zusatz As Single)
        Try
            ' In Datei schreiben
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Bewertung_4701_" & Zusatz & ".Png", ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Builds a complete new bitmap on every call instead of editing the old one. It then swaps the
    ''' new bitmap into the PictureBox. The whole body sits inside one Try block, so if any step
    ''' throws, the previously shown image stays in place unchanged.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Try


            ' ##########
            ' Basisdaten
            ' ##########

            Dim FontHeader As Font = New Font("Arial", 14, FontStyle.Regular)
            ' FontHeader is used for the address fields and most numbers, and FontAnlage, in bold,
            ' only for the four totals at the bottom. FontSmall is for the wrapped description
            ' boxes, FontRandbezeichnung for the small labels under the shares, and FontNormal for
            ' the energy-carrier names.
            Dim FontAnlage As Font = New Font("Arial", 16, FontStyle.Bold)
            Dim FontSmall As Font = New Font("Arial", 9, FontStyle.Regular)
            Dim FontNormal As Font = New Font("Arial", 10, FontStyle.Regular)
            Dim FontRandbezeichnung As Font = New Font("Arial", 8, FontStyle.Regular)
            Dim PrintBrush As SolidBrush = New SolidBrush(Color.Black)

            ' Bitmap erzeugen
            Dim Image As New Bitmap(1260, 1890, PixelFormat.Format32bppArgb)
            ' All drawing goes through this Graphics object, which is bound to the new bitmap and
            ' not to the screen.
            Dim g As Graphics = Graphics.FromImage(Image)

            ' Hintergrund in weiß
            g.Clear(Color.White)
            g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            ' The order matters: the white fill comes first, then the template, then the text, so
            ' each layer is painted over the previous one. The template is stretched to 1260 by
            ' 1885, which leaves the bottom 5 pixel rows of the bitmap white.
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' Tabelle reinkopieren
            g.DrawImage(My.Resources.Ausdruck_Anlage_Bewertung, 0, 0, 1260, 1885)

            ' ##########
            ' Allgemein
            ' ##########

            Dim Str As String
            ' Coordinates are in bitmap pixels, with the origin at the top-left corner of the
            ' template.
            Dim X As Single
            Dim Y As Single

            ' The address block is drawn left-aligned from each X,Y point, without a bounding box.
            ' Text longer than its cell is neither wrapped nor clipped, so it runs into
            ' neighbouring cells.
            Str = Me.Bezeichnung
            X = 489
            Y = 126
            g.DrawString(Str, FontHeader, PrintBrush, x, y)

            Str = Me.Ort
            X = 72
            Y = 173
            g.DrawString(Str, FontHeader, PrintBrush, x, y)
            Str = Me.Strasse
            X = 693
            Y = 173
            g.DrawString(Str, FontHeader, PrintBrush, x, y)
            Str = Me.Gemarkung
            X = 196
            Y = 221
            g.DrawString(Str, FontHeader, PrintBrush, x, y)
            Str = Me.Flurstueck
            X = 693
            Y = 221
            g.DrawString(Str, FontHeader, PrintBrush, x, y)

            ' Numbers are centred on X: half of the width measured with the same font is
            ' subtracted. If "1.234,56" measures 80 pixels wide, it starts at 327 - 40 = 287, so
            ' its centre lands on 327. FormatNumber uses the current culture's separators, which
            ' changes the measured width.
            Str = FormatNumber(Me.ANutz, 2).ToString
            X = 327 : Y = 365
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.tHP, 0).ToString
            X = 680 : Y = 365
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)

            ' The two left-column values share centre X 353. The right-column values (Q_h) share
            ' centre X 710, with the same row heights 539 and 614.
            Str = FormatNumber(Me.Q_tw, 0).ToString
            X = 353 : Y = 539
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Q_tw_m2, 2).ToString
            X = 353 : Y = 614
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)

            Str = FormatNumber(Me.Q_h, 0).ToString
            X = 710 : Y = 539
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Q_h_m2, 2).ToString
            X = 710 : Y = 614
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)

            ' These are reused for every wrapped text box below. A new StringFormat is created for
            ' each box.
            Dim MyRect As RectangleF
            Dim MyFormat As StringFormat

            ' Each text is wrapped inside a 300 by 47 pixel rectangle. LineLimit shows only lines
            ' that fit completely, so a half-visible last line is dropped rather than clipped. The
            ' boxes start 47 pixels apart (750, 797, 844), which stacks them exactly without
            ' overlap.
            Str = Me.Beschreibung_Hz_ce
            MyRect = New RectangleF(228, 750, 300, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontSmall, New SolidBrush(Color.Black), MyRect, MyFormat)
            Str = Me.Beschreibung_Hz_d
            MyRect = New RectangleF(228, 797, 300, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontSmall, New SolidBrush(Color.Black), MyRect, MyFormat)
            Str = Me.Beschreibung_Hz_s
            MyRect = New RectangleF(228, 844, 300, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontSmall, New SolidBrush(Color.Black), MyRect, MyFormat)

            ' The same three stacked boxes as the column above, moved to X 582. A width change
            ' must keep both columns inside the template cells.
            Str = Me.Beschreibung_TW_ce
            MyRect = New RectangleF(582, 750, 300, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontSmall, New SolidBrush(Color.Black), MyRect, MyFormat)
            Str = Me.Beschreibung_TW_d
            MyRect = New RectangleF(582, 797, 300, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontSmall, New SolidBrush(Color.Black), MyRect, MyFormat)
            Str = Me.Beschreibung_TW_s
            MyRect = New RectangleF(582, 844, 300, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontSmall, New SolidBrush(Color.Black), MyRect, MyFormat)

            ' Six share values are centred 100 pixels apart: 280/380/480 for one group and
            ' 635/735/835 for the other. Each pair of X values must match the template's column
            ' centres.
            Str = FormatNumber(Me.Anteil_Hz_1, 2).ToString
            X = 280 : Y = 973
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Anteil_Hz_2, 2).ToString
            X = 380 : Y = 973
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Anteil_Hz_3, 2).ToString
            X = 480 : Y = 973
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Anteil_TW_1, 2).ToString
            X = 635 : Y = 973
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Anteil_TW_2, 2).ToString
            X = 735 : Y = 973
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Anteil_TW_3, 2).ToString
            X = 835 : Y = 973
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)

            ' Labels under the shares go into 100 pixel wide boxes that touch each other (228,
            ' 328, 428 and 582, 682, 782). Each label is therefore limited to its own column, and
            ' LineLimit cuts off anything below 47 pixels.
            Str = Me.Beschreibung_Hz_1_g
            MyRect = New RectangleF(228, 1016, 100, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontRandbezeichnung, New SolidBrush(Color.Black), MyRect, MyFormat)
            Str = Me.Beschreibung_Hz_2_g
            MyRect = New RectangleF(328, 1016, 100, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontRandbezeichnung, New SolidBrush(Color.Black), MyRect, MyFormat)
            Str = Me.Beschreibung_Hz_3_g
            MyRect = New RectangleF(428, 1016, 100, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontRandbezeichnung, New SolidBrush(Color.Black), MyRect, MyFormat)
            Str = Me.Beschreibung_TW_1_g
            MyRect = New RectangleF(582, 1016, 100, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontRandbezeichnung, New SolidBrush(Color.Black), MyRect, MyFormat)
            Str = Me.Beschreibung_TW_2_g
            MyRect = New RectangleF(682, 1016, 100, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontRandbezeichnung, New SolidBrush(Color.Black), MyRect, MyFormat)
            Str = Me.Beschreibung_TW_3_g
            MyRect = New RectangleF(782, 1016, 100, 47)
            MyFormat = New StringFormat(StringFormatFlags.LineLimit)
            g.DrawString(Str, FontRandbezeichnung, New SolidBrush(Color.Black), MyRect, MyFormat)

            ' Three values on one row at Y 1175, centred at 380, 735 and 1090. These are the same
            ' centre X values used by the share columns and the EE/PE columns.
            Str = FormatNumber(Me.Q_h_TW, 2).ToString
            X = 380 : Y = 1175
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Q_h_H, 2).ToString
            X = 735 : Y = 1175
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Q_h_L, 2).ToString
            X = 1090 : Y = 1175
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)

            ' The carrier names are drawn left-aligned from X 360 in the smaller FontNormal. Their
            ' rows (1330, 1374, 1421) sit 3 pixels below the matching number rows (1327, 1371,
            ' 1418).
            Str = Me.Energietraeger_Name_1
            X = 360 : Y = 1330
            g.DrawString(Str, FontNormal, PrintBrush, x, y)
            Str = Me.Energietraeger_Name_2
            X = 360 : Y = 1374
            g.DrawString(Str, FontNormal, PrintBrush, x, y)
            Str = Me.Energietraeger_Name_3
            X = 360 : Y = 1421
            g.DrawString(Str, FontNormal, PrintBrush, x, y)
            ' EE values are centred at X 735 and PE values at X 1090. Rows 1 to 3 follow the
            ' carrier names, and the HE values sit on a separate row at Y 1490.
            Str = FormatNumber(Me.Energietraeger_EE_1, 0).ToString
            X = 735 : Y = 1327
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Energietraeger_EE_2, 0).ToString
            X = 735 : Y = 1371
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Energietraeger_EE_3, 0).ToString
            X = 735 : Y = 1418
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Energietraeger_EE_HE, 0).ToString
            X = 735 : Y = 1490
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Energietraeger_PE_1, 0).ToString
            X = 1090 : Y = 1327
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Energietraeger_PE_2, 0).ToString
            X = 1090 : Y = 1371
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Energietraeger_PE_3, 0).ToString
            X = 1090 : Y = 1418
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)
            Str = FormatNumber(Me.Energietraeger_PE_HE, 0).ToString
            X = 1090 : Y = 1490
            g.DrawString(Str, FontHeader, PrintBrush, CSng(x - g.MeasureString(Str, FontHeader).Width * 0.5), y)

            ' The totals use the larger bold FontAnlage, both for measuring and for drawing, so
            ' the centring matches the printed width. AAZ is the only value shown with three
            ' decimals.
            Str = FormatNumber(Me.EE_Gesamt, 0).ToString
            X = 735 : Y = 1583
            g.DrawString(Str, FontAnlage, PrintBrush, CSng(x - g.MeasureString(Str, FontAnlage).Width * 0.5), y)
            Str = FormatNumber(Me.PE_Gesamt, 0).ToString
            X = 1090 : Y = 1652
            g.DrawString(Str, FontAnlage, PrintBrush, CSng(x - g.MeasureString(Str, FontAnlage).Width * 0.5), y)
            Str = FormatNumber(Me.PE_m2_Gesamt, 2).ToString
            X = 1090 : Y = 1725
            g.DrawString(Str, FontAnlage, PrintBrush, CSng(x - g.MeasureString(Str, FontAnlage).Width * 0.5), y)
            Str = FormatNumber(Me.AAZ, 3).ToString
            X = 1090 : Y = 1814
            g.DrawString(Str, FontAnlage, PrintBrush, CSng(x - g.MeasureString(Str, FontAnlage).Width * 0.5), y)

            ' #############
            g.Dispose()
            ' These drawing objects were created in this call and are released here. The bitmap
            ' stays valid after g is disposed, because g only drew into it.
            FontHeader.Dispose()
            FontAnlage.Dispose()
            FontSmall.Dispose()
            FontNormal.Dispose()
            FontRandbezeichnung.Dispose()
            PrintBrush.Dispose()
            ' The old image is kept, the new one is assigned, and only then is the old one
            ' disposed. Disposing it first would leave the PictureBox holding a disposed image
            ' during a repaint. On the first call the old image is Nothing and is skipped.
            Dim Altes_Bild As Image = PictureBox.Image
            PictureBox.Image = Image
            If Altes_Bild IsNot Nothing Then Altes_Bild.Dispose()
            ' Zoom scales the fixed-size bitmap to the PictureBox while keeping its aspect ratio.
            ' This is why resizing needs no change to the drawing coordinates.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception

        End Try

    End Sub


End Class
