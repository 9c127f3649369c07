''' <summary>
''' Renders a form page as a 1653 by 2339 pixel bitmap. A background image resource is stretched
''' over the whole bitmap, and two headings, two free texts, five recommendation rows and three tick
''' boxes are drawn onto it at fixed pixel positions; the result is shown zoomed in PictureBox.
''' Callers fill the private Steuerelement field through the public properties, which only store
''' values. Nothing is redrawn until the constructor, a resize or Aktualisieren runs
''' Grafik_Aktualisieren. The Picture overloads save whatever image PictureBox currently holds, so
''' Aktualisieren must run after the last property change and before saving.
''' </summary>
Public Class Steuerelement_WB2020_Seite_4
    ''' <summary>
    ''' One table row of the page. Grafik_Aktualisieren draws five of these, each at its own row
    ''' height but with the same column positions.
    ''' </summary>
    Public Structure VarEmpfehlung
        Dim Nr As String
        Dim Bauteil As String
        Dim Massnahme As String
        ''' <summary>
        ''' Each of the two flags puts a cross into its own tick column of the row: Empfohlen_1 at x
        ''' 1060 to 1075 and Empfohlen_2 at x 1154 to 1169.
        ''' </summary>
        Dim Empfohlen_1 As Boolean
        Dim Empfohlen_2 As Boolean
        ''' <summary>
        ''' Printed with one decimal and the suffix " J.", so 12.34 appears as 12.3 with the decimal
        ''' separator of the current culture.
        ''' </summary>
        Dim Amortisationszeit As Single
        ''' <summary>
        ''' Printed with no decimals and the suffix " Euro". Digit grouping follows the current
        ''' culture, so 15000 may appear as 15.000 or 15,000.
        ''' </summary>
        Dim Kosten As Single
    End Structure

    ''' <summary>
    ''' Holds every value the page shows. It is a value type kept in one private field, so all reads
    ''' and writes go straight to that field's storage.
    ''' </summary>
    Public Structure VarSE
        ''' <summary>
        ''' Base folder used by the two Picture overloads that build their own path. Clear sets it
        ''' to the application folder, and "\temp\" is appended before the file name.
        ''' </summary>
        Dim DatenPfad As String
        ''' <summary>
        ''' File name stem for saving, without extension. An empty value makes the first two Picture
        ''' overloads stop with a message instead of saving.
        ''' </summary>
        Dim EPASS_Bildname As String
        Dim EPASS_CALNETRA As Boolean
        ''' <summary>
        ''' Text_0 and Text_1 are single-line headings centred over fixed spans. Text_2 is drawn
        ''' from a fixed point, and Text_3 wraps inside a large box.
        ''' </summary>
        Dim EPASS_Text_0 As String
        Dim EPASS_Text_1 As String
        Dim EPASS_Text_2 As String
        Dim EPASS_Text_3 As String
        ''' <summary>
        ''' The five rows are drawn top to bottom starting at y 754, 865, 976, 1086 and 1197.
        ''' </summary>
        Dim EPAS_Empfehlung_1 As VarEmpfehlung
        Dim EPAS_Empfehlung_2 As VarEmpfehlung
        Dim EPAS_Empfehlung_3 As VarEmpfehlung
        Dim EPAS_Empfehlung_4 As VarEmpfehlung
        Dim EPAS_Empfehlung_5 As VarEmpfehlung
        ''' <summary>
        ''' Check_1 and Check_2 put crosses side by side near the top of the page (y 475 to 489).
        ''' Check_3 puts a cross just below the fifth row (y 1320 to 1333).
        ''' </summary>
        Dim EPASS_Check_1 As Boolean
        Dim EPASS_Check_2 As Boolean
        Dim EPASS_Check_3 As Boolean

    End Structure

    ''' <summary>
    ''' The single store behind all properties. Because it is a field and not a property, the
    ''' setters can write nested members such as Steuerelement.EPAS_Empfehlung_1.Nr in place. If it
    ''' were turned into a property, those writes would act on a copy or fail to compile.
    ''' </summary>
    Dim Steuerelement As VarSE

    ''' <summary>
    ''' This and every following property only read or write Steuerelement and never trigger a
    ''' redraw. After setting values, call Aktualisieren to see them.
    ''' </summary>
    Public Property EPASS_Bildname As String
        Get
            Return Steuerelement.EPASS_Bildname
        End Get
        Set(value As String)
            Steuerelement.EPASS_Bildname = value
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

    Public Property EPASS_Text_0 As String
        Get
            Return Steuerelement.EPASS_Text_0
        End Get
        Set(value As String)
            Steuerelement.EPASS_Text_0 = value
        End Set
    End Property
    Public Property EPASS_Text_1 As String
        Get
            Return Steuerelement.EPASS_Text_1
        End Get
        Set(value As String)
            Steuerelement.EPASS_Text_1 = value
        End Set
    End Property
    Public Property EPASS_Text_2 As String
        Get
            Return Steuerelement.EPASS_Text_2
        End Get
        Set(value As String)
            Steuerelement.EPASS_Text_2 = value
        End Set
    End Property
    Public Property EPASS_Text_3 As String
        Get
            Return Steuerelement.EPASS_Text_3
        End Get
        Set(value As String)
            Steuerelement.EPASS_Text_3 = value
        End Set
    End Property

    ''' <summary>
    ''' Each recommendation member is exposed as its own flat property, named by row number and
    ''' field (EPAS_Empfehlung_n_Field). This keeps every value settable one by one instead of
    ''' through the nested structure.
    ''' </summary>
    Public Property EPAS_Empfehlung_1_Nr As String
        Get
            Return Steuerelement.EPAS_Empfehlung_1.Nr
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_1.Nr = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_1_Bauteil As String
        Get
            Return Steuerelement.EPAS_Empfehlung_1.Bauteil
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_1.Bauteil = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_1_Massnahme As String
        Get
            Return Steuerelement.EPAS_Empfehlung_1.Massnahme
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_1.Massnahme = value
        End Set
    End Property

    ''' <summary>
    ''' A True value only takes effect on the page after the next Grafik_Aktualisieren, which then
    ''' draws the cross in the first tick column of row 1.
    ''' </summary>
    Public Property EPAS_Empfehlung_1_Empfohlen_1 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_1.Empfohlen_1
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_1.Empfohlen_1 = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_1_Empfohlen_2 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_1.Empfohlen_2
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_1.Empfohlen_2 = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as Single and formatted only when drawing. The stored value keeps full precision even
    ''' though one decimal is printed.
    ''' </summary>
    Public Property EPAS_Empfehlung_1_Amortisationszeit As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_1.Amortisationszeit
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_1.Amortisationszeit = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_1_Kosten As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_1.Kosten
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_1.Kosten = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_2_Nr As String
        Get
            Return Steuerelement.EPAS_Empfehlung_2.Nr
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_2.Nr = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_2_Bauteil As String
        Get
            Return Steuerelement.EPAS_Empfehlung_2.Bauteil
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_2.Bauteil = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_2_Massnahme As String
        Get
            Return Steuerelement.EPAS_Empfehlung_2.Massnahme
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_2.Massnahme = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_2_Empfohlen_1 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_2.Empfohlen_1
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_2.Empfohlen_1 = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_2_Empfohlen_2 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_2.Empfohlen_2
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_2.Empfohlen_2 = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_2_Amortisationszeit As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_2.Amortisationszeit
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_2.Amortisationszeit = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_2_Kosten As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_2.Kosten
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_2.Kosten = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_3_Nr As String
        Get
            Return Steuerelement.EPAS_Empfehlung_3.Nr
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_3.Nr = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_3_Bauteil As String
        Get
            Return Steuerelement.EPAS_Empfehlung_3.Bauteil
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_3.Bauteil = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_3_Massnahme As String
        Get
            Return Steuerelement.EPAS_Empfehlung_3.Massnahme
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_3.Massnahme = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_3_Empfohlen_1 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_3.Empfohlen_1
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_3.Empfohlen_1 = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_3_Empfohlen_2 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_3.Empfohlen_2
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_3.Empfohlen_2 = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_3_Amortisationszeit As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_3.Amortisationszeit
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_3.Amortisationszeit = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_3_Kosten As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_3.Kosten
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_3.Kosten = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_4_Nr As String
        Get
            Return Steuerelement.EPAS_Empfehlung_4.Nr
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_4.Nr = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_4_Bauteil As String
        Get
            Return Steuerelement.EPAS_Empfehlung_4.Bauteil
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_4.Bauteil = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_4_Massnahme As String
        Get
            Return Steuerelement.EPAS_Empfehlung_4.Massnahme
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_4.Massnahme = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_4_Empfohlen_1 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_4.Empfohlen_1
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_4.Empfohlen_1 = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_4_Empfohlen_2 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_4.Empfohlen_2
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_4.Empfohlen_2 = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_4_Amortisationszeit As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_4.Amortisationszeit
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_4.Amortisationszeit = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_4_Kosten As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_4.Kosten
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_4.Kosten = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_5_Nr As String
        Get
            Return Steuerelement.EPAS_Empfehlung_5.Nr
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_5.Nr = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_5_Bauteil As String
        Get
            Return Steuerelement.EPAS_Empfehlung_5.Bauteil
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_5.Bauteil = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_5_Massnahme As String
        Get
            Return Steuerelement.EPAS_Empfehlung_5.Massnahme
        End Get
        Set(value As String)
            Steuerelement.EPAS_Empfehlung_5.Massnahme = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_5_Empfohlen_1 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_5.Empfohlen_1
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_5.Empfohlen_1 = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_5_Empfohlen_2 As Boolean
        Get
            Return Steuerelement.EPAS_Empfehlung_5.Empfohlen_2
        End Get
        Set(value As Boolean)
            Steuerelement.EPAS_Empfehlung_5.Empfohlen_2 = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_5_Amortisationszeit As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_5.Amortisationszeit
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_5.Amortisationszeit = value
        End Set
    End Property

    Public Property EPAS_Empfehlung_5_Kosten As Single
        Get
            Return Steuerelement.EPAS_Empfehlung_5.Kosten
        End Get
        Set(value As Single)
            Steuerelement.EPAS_Empfehlung_5.Kosten = value
        End Set
    End Property

    ''' <summary>
    ''' The three check flags are independent. Any combination, including all three at once, simply
    ''' adds one cross per True flag.
    ''' </summary>
    Public Property EPASS_Check_1 As Boolean
        Get
            Return Steuerelement.EPASS_Check_1
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_1 = value
        End Set
    End Property
    Public Property EPASS_Check_2 As Boolean
        Get
            Return Steuerelement.EPASS_Check_2
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_2 = value
        End Set
    End Property
    Public Property EPASS_Check_3 As Boolean
        Get
            Return Steuerelement.EPASS_Check_3
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_3 = value
        End Set
    End Property

    ''' <summary>
    ''' Order matters here. Clear sets DatenPfad before the first drawing, and the first drawing
    ''' gives PictureBox an image at once. With all other fields at their defaults, that image shows
    ''' empty texts, "0.0 J." or "0,0 J." and "0 Euro" in every row.
    ''' </summary>
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' UserPaint together with AllPaintingInWmPaint and OptimizedDoubleBuffer paints the
        ' control through an off-screen buffer to avoid flicker. ResizeRedraw invalidates the
        ' whole control when its size changes.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                              ControlStyles.UserPaint Or _
                              ControlStyles.OptimizedDoubleBuffer Or _
                              ControlStyles.ResizeRedraw, True)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Clear()
        ' Without this call PictureBox would stay empty, and a Picture call before any
        ' Aktualisieren or resize would pass Nothing as the image.
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Resets only DatenPfad. Texts, rows, checks and the file name keep their current values.
    ''' </summary>
    Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    ''' <summary>
    ''' Public way to redraw after properties have been changed. It rebuilds the whole bitmap and
    ''' does not change only the parts that differ.
    ''' </summary>
    Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' The bitmap has a fixed size whatever the control size. A resize rebuilds the same picture,
    ''' and the Zoom mode scales it to the new bounds.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Saves the current image to DatenPfad\temp\ under EPASS_Bildname with a .Png extension. Any
    ''' exception, for example from a missing temp folder, ends the method without a message.
    ''' </summary>
    Sub Picture()

        Try
            ' In Visual Basic a Nothing string compares equal to "", so an unset name is caught
            ' here as well.
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If

            ' The image handed over is the one PictureBox holds right now. Property changes made
            ' after the last Aktualisieren are not in it.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & Steuerelement.EPASS_Bildname & ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Like the overload above, but the number Zusatz is appended after an underscore. For example,
    ''' Zusatz 2 with the name "seite" gives "seite_2.Png".
    ''' </summary>
    Sub Picture(Zusatz As Single)

        Try
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If

            ' Zusatz is turned into text with the current culture. A fraction such as 2.5
            ' therefore yields "_2.5" or "_2,5" in the file name.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & Steuerelement.EPASS_Bildname & "_" & Zusatz & ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Ignores DatenPfad and EPASS_Bildname and joins Pfad and Name directly, without inserting a
    ''' separator. Pfad "out\" with Name "seite" and Zusatz 4 gives "out\seite_4.Png", but Pfad
    ''' "out" would give "outseite_4.Png".
    ''' </summary>
    Sub Picture(Pfad As String, Name As String, Zusatz As Single) 'kompletter Pfad und Datei Name wird übergeben

        Try
            ' Or evaluates both comparisons, so a Nothing or empty value in either argument shows
            ' the message and saves nothing.
            If Pfad = "" Or Name = "" Then
                MsgBox("Bitte einen Pfad und Dateinamen definieren.")
                Exit Sub
            End If

            ' As in the other overloads, failures while saving are caught below and produce no
            ' message.
            Bild_speichern(PictureBox.Image, Pfad & Name & "_" & Zusatz & ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds a new bitmap from scratch on every call. The steps are: fill it white, stretch the
    ''' background resource over it, draw each text and cross at fixed pixel coordinates, then swap
    ''' the bitmap into PictureBox. All coordinates below are pixels of this bitmap, not of the
    ''' control. If anything throws before the swap, PictureBox keeps its previous image.
    ''' </summary>
    Private Sub Grafik_Aktualisieren() 'Grafik neu darstellen

        Try

            ' Font sizes are in points. Headings and free texts use 17, and the table rows use 15.
            Dim Font_15 As New Font("Arial", 15, FontStyle.Regular)
            Dim Font_17 As New Font("Arial", 17, FontStyle.Regular)

            Dim SchriftFarbe As New SolidBrush(Color.Black)
            Dim Strich As New Pen(Color.Black, 2)
            Dim g As Graphics
            ' Every coordinate below assumes this bitmap size. The background is stretched to
            ' exactly these dimensions, so changing them would shift the drawn text against the
            ' printed form.
            Dim MX As Integer = 1653
            Dim MaxY As Integer = 2339
            Dim bild As Bitmap

            bild = New Bitmap(MX, MaxY, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

            g = Graphics.FromImage(bild)
            ' The white fill shows wherever the background resource has transparent pixels, since
            ' the bitmap has an alpha channel.
            g.Clear(Color.White)

            ' These settings only affect drawing quality, not positions. ClearTypeGridFit snaps
            ' glyphs to the pixel grid.
            g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            '************ BILD für den Hintergrund hinzufügen *************
            g.DrawImage(My.Resources.GEG2020_WB_Seite_4, 0, 0, MX, MaxY)

            Dim A, B As Single

            Dim Text As String

            ' Inner margins that pull text away from the printed cell borders: 5, 10, 15 or 20
            ' pixels, used per cell as needed.
            Dim Rand_x As Single = 5
            Dim Rand_x2 As Single = 10
            Dim Rand_x3 As Single = 15
            Dim Rand_x4 As Single = 20

            Dim Rand_y As Single = 5
            Dim Rand_y2 As Single = 10
            Dim Rand_y3 As Single = 15
            Dim Rand_y4 As Single = 20

            Dim Rechteck As RectangleF
            Dim l, r, o, u As Single

            '*******************************************
            ' Text drucken
            '*******************************************


            ' Überschrift 1
            Text = Steuerelement.EPASS_Text_0

            ' For centred text, A is the midpoint of the span from l to r. For heading 1, 843 +
            ' (1026 - 843) / 2 = 934.5. The text then starts at A minus half its measured width,
            ' so a 200 pixel wide text starts at 834.5.
            l = 843
            r = 1026
            A = l + (r - l) / 2
            ' o is the top of the text line, here 205 + 5 = 210.
            o = 205 + Rand_y
            g.DrawString(Text, Font_17, SchriftFarbe, A - g.MeasureString(Text, Font_17).Width * 0.5, o)

            ' Überschrift 2
            Text = Steuerelement.EPASS_Text_1

            ' Heading 2 is centred on 1188 + (1458 - 1188) / 2 = 1323, with its top at 324.
            l = 1188
            r = 1458
            A = l + (r - l) / 2
            o = 319 + Rand_y
            g.DrawString(Text, Font_17, SchriftFarbe, A - g.MeasureString(Text, Font_17).Width * 0.5, o)

            '**************************************

            Text = Steuerelement.EPASS_Text_2
            ' Text_2 is not centred or wrapped. It starts at (685, 1432) and runs to the right for
            ' as long as the text is.
            A = 670 + Rand_x3
            B = 1417 + Rand_y3

            g.DrawString(Text, Font_17, SchriftFarbe, A, B)

            Text = Steuerelement.EPASS_Text_3

            ' Text_3 gets a layout box from x 150 to 1541 and y 1635 to 2145, which is 1391 by 510
            ' pixels. DrawString with a rectangle wraps lines at word breaks inside it and clips
            ' text that does not fit.
            l = 130 + Rand_x4
            r = 1561 - Rand_x4

            o = 1615 + Rand_y4
            u = 2165 - Rand_y4

            ' Rechteck is a structure, so setting its members here overwrites the box used before.
            ' Each use below sets all four members again before drawing.
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o

            g.DrawString(Text, Font_17, SchriftFarbe, Rechteck)


            '**************************************

            'Erste Zeile

            Text = Steuerelement.EPAS_Empfehlung_1.Nr

            ' The row number is centred in the column from 130 to 196, on x = 163. The same
            ' centring is used for every row.
            l = 130
            r = 196
            A = l + (r - l) / 2
            ' Every text in row 1 starts 10 pixels below the row's top line at 754, at y 764.
            B = 754 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            Text = Steuerelement.EPAS_Empfehlung_1.Bauteil

            ' Component text wraps in a box from x 202 to 382 and y 764 to 853, which is 180 by 89
            ' pixels. Longer text is clipped at the bottom.
            l = 197 + Rand_x
            r = 387 - Rand_x
            o = 754 + Rand_y2
            u = 863 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o

            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)

            Text = Steuerelement.EPAS_Empfehlung_1.Massnahme

            ' Measure text wraps in the widest cell, from x 399 to 1004 (605 pixels), with the
            ' same height as the component cell.
            l = 389 + Rand_x2
            r = 1014 - Rand_x2
            o = 754 + Rand_y2
            u = 863 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o

            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)

            ' A cross is two diagonals of a box about 15 by 14 pixels, drawn with the 2 pixel pen.
            ' The rows differ only in y: 771, 882, 992, 1103 and 1213 at the top of the box.
            If Steuerelement.EPAS_Empfehlung_1.Empfohlen_1 Then
                l = 1060
                r = 1075
                o = 771
                u = 785
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            If Steuerelement.EPAS_Empfehlung_1.Empfohlen_2 Then
                l = 1154
                r = 1169
                o = 771
                u = 785
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            ' The payback time is centred on x = 1204 + (1326 - 1204) / 2 = 1265. With the value
            ' 7.25 the text is "7.3 J." or "7,3 J.", depending on culture.
            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_1.Amortisationszeit, 1).ToString & " J."
            l = 1204
            r = 1326
            A = l + (r - l) / 2
            B = 754 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            ' The cost is centred on x = 1329 + (1560 - 1329) / 2 = 1444.5. Long amounts grow in
            ' both directions around that point.
            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_1.Kosten, 0).ToString & " Euro"
            l = 1329
            r = 1560
            A = l + (r - l) / 2
            B = 754 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            'Zweite Zeile

            Text = Steuerelement.EPAS_Empfehlung_2.Nr

            ' Row 2 repeats the row 1 layout with the row top at 865 and the bottom at 973. Only
            ' these y values change from row to row.
            l = 130
            r = 196
            A = l + (r - l) / 2
            B = 865 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            Text = Steuerelement.EPAS_Empfehlung_2.Bauteil

            l = 197 + Rand_x
            r = 387 - Rand_x
            o = 865 + Rand_y2
            u = 973 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o

            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)

            Text = Steuerelement.EPAS_Empfehlung_2.Massnahme

            l = 389 + Rand_x2
            r = 1014 - Rand_x2
            o = 865 + Rand_y2
            u = 973 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o

            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)

            If Steuerelement.EPAS_Empfehlung_2.Empfohlen_1 Then
                l = 1060
                r = 1075
                o = 882
                u = 896
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            If Steuerelement.EPAS_Empfehlung_2.Empfohlen_2 Then
                l = 1154
                r = 1169
                o = 882
                u = 896
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_2.Amortisationszeit, 1).ToString & " J."
            l = 1204
            r = 1326
            A = l + (r - l) / 2
            B = 865 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_2.Kosten, 0).ToString & " Euro"
            l = 1329
            r = 1560
            A = l + (r - l) / 2
            B = 865 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            'Dritte Zeile

            Text = Steuerelement.EPAS_Empfehlung_3.Nr

            ' Row 3 uses the row top 976 and the bottom 1084. Its cross boxes are 15 pixels high
            ' (992 to 1007), one more than in rows 1, 2 and 4.
            l = 130
            r = 196
            A = l + (r - l) / 2
            B = 976 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            Text = Steuerelement.EPAS_Empfehlung_3.Bauteil

            l = 197 + Rand_x
            r = 387 - Rand_x
            o = 976 + Rand_y2
            u = 1084 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o

            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)

            Text = Steuerelement.EPAS_Empfehlung_3.Massnahme

            l = 389 + Rand_x2
            r = 1014 - Rand_x2
            o = 976 + Rand_y2
            u = 1084 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o

            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)

            If Steuerelement.EPAS_Empfehlung_3.Empfohlen_1 Then
                l = 1060
                r = 1075
                o = 992
                u = 1007
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            If Steuerelement.EPAS_Empfehlung_3.Empfohlen_2 Then
                l = 1154
                r = 1169
                o = 992
                u = 1007
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_3.Amortisationszeit, 1).ToString & " J."
            l = 1204
            r = 1326
            A = l + (r - l) / 2
            B = 976 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_3.Kosten, 0).ToString & " Euro"
            l = 1329
            r = 1560
            A = l + (r - l) / 2
            B = 976 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            'Vierte Zeile

            Text = Steuerelement.EPAS_Empfehlung_4.Nr

            ' Row 4 uses the row top 1086 and the bottom 1195. All x values are the same as in the
            ' other rows.
            l = 130
            r = 196
            A = l + (r - l) / 2
            B = 1086 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            Text = Steuerelement.EPAS_Empfehlung_4.Bauteil

            l = 197 + Rand_x
            r = 387 - Rand_x
            o = 1086 + Rand_y2
            u = 1195 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o

            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)

            Text = Steuerelement.EPAS_Empfehlung_4.Massnahme

            l = 389 + Rand_x2
            r = 1014 - Rand_x2
            o = 1086 + Rand_y2
            u = 1195 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o

            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)
            If Steuerelement.EPAS_Empfehlung_4.Empfohlen_1 Then
                l = 1060
                r = 1075
                o = 1103
                u = 1117
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            If Steuerelement.EPAS_Empfehlung_4.Empfohlen_2 Then
                l = 1154
                r = 1169
                o = 1103
                u = 1117
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_4.Amortisationszeit, 1).ToString & " J."
            l = 1204
            r = 1326
            A = l + (r - l) / 2
            B = 1086 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_4.Kosten, 0).ToString & " Euro"
            l = 1329
            r = 1560
            A = l + (r - l) / 2
            B = 1086 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            'fünfte Zeile

            Text = Steuerelement.EPAS_Empfehlung_5.Nr

            ' Row 5 is the last table row, from 1197 to 1305. Check_3 sits just below it.
            l = 130
            r = 196
            A = l + (r - l) / 2
            B = 1197 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            Text = Steuerelement.EPAS_Empfehlung_5.Bauteil

            l = 197 + Rand_x
            r = 387 - Rand_x
            o = 1197 + Rand_y2
            u = 1305 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o
            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)

            Text = Steuerelement.EPAS_Empfehlung_5.Massnahme
            l = 389 + Rand_x2
            r = 1014 - Rand_x2
            o = 1197 + Rand_y2
            u = 1305 - Rand_y2
            Rechteck.X = l
            Rechteck.Y = o
            Rechteck.Width = r - l
            Rechteck.Height = u - o
            g.DrawString(Text, Font_15, SchriftFarbe, Rechteck)

            If Steuerelement.EPAS_Empfehlung_5.Empfohlen_1 Then
                l = 1060
                r = 1075
                o = 1213
                u = 1228
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            If Steuerelement.EPAS_Empfehlung_5.Empfohlen_2 Then
                l = 1154
                r = 1169
                o = 1213
                u = 1228
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_5.Amortisationszeit, 1).ToString & " J."
            l = 1204
            r = 1326
            A = l + (r - l) / 2
            B = 1197 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            Text = FormatNumber(Steuerelement.EPAS_Empfehlung_5.Kosten, 0).ToString & " Euro"
            l = 1329
            r = 1560
            A = l + (r - l) / 2
            B = 1197 + Rand_y2
            g.DrawString(Text, Font_15, SchriftFarbe, A - g.MeasureString(Text, Font_15).Width * 0.5, B)

            'Checkbox ankreuzen

            If Steuerelement.EPASS_Check_1 Then
                ' Check_1 and Check_2 share the y range 475 to 489 and differ only in x: 955 to
                ' 970 and 1109 to 1125.
                l = 955
                r = 970
                o = 475
                u = 489
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            If Steuerelement.EPASS_Check_2 Then
                l = 1109
                r = 1125
                o = 475
                u = 489
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            If Steuerelement.EPASS_Check_3 Then
                ' The Check_3 cross is 13 by 13 pixels, slightly smaller than the others.
                l = 159
                r = 172
                o = 1320
                u = 1333
                g.DrawLine(Strich, l, o, r, u)
                g.DrawLine(Strich, l, u, r, o)
            End If

            ' Releases the drawing resources made for this pass. The bitmap itself is not
            ' disposed, because PictureBox keeps showing it.
            g.Dispose() : Font_15.Dispose() : Font_17.Dispose() : SchriftFarbe.Dispose() : Strich.Dispose()
            ' The old image is remembered before the swap and disposed only after PictureBox
            ' already shows the new one. This way the control never references a disposed image,
            ' and repeated redraws do not keep old bitmaps alive.
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = bild
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom scales the fixed-size bitmap to fit the control while keeping its aspect ratio,
            ' so the page may have empty margins on two sides.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception

        End Try

    End Sub

End Class
