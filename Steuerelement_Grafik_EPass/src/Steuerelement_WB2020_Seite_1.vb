' Renders a filled-in form page as a fixed-size 1653 x 2339 bitmap, shows it in a PictureBox and
' can export it as a PNG file. Callers set values through the public properties, which read and
' write one private structure, and then call Aktualisieren so that Grafik_Aktualisieren rebuilds
' the whole image from that structure. Setting a property does not redraw; only Aktualisieren, a
' resize or the constructor does. The image starts from an embedded background picture. Text and
' formatted numbers are drawn at fixed pixel positions, an optional photo file is stretched into a
' box, and each true flag becomes a cross. The Picture overloads pass the image currently shown to
' Bild_speichern together with a file path built from their arguments or from the stored path and
' name.
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D

Public Class Steuerelement_WB2020_Seite_1

    ''' <summary>
    ''' Holds every value the page can show: a folder path, an output name, a photo file path, text
    ''' lines, three numbers and eighteen flags. Grafik_Aktualisieren reads only this structure, so
    ''' the drawing always matches its current contents.
    ''' </summary>
    Public Structure VarSE
        Dim DatenPfad As String

        Dim EPASS_Bildname As String

        Dim EPASS_Foto As String
        Dim EPASS_Text_0 As String
        Dim EPASS_Text_1 As String
        Dim EPASS_Text_2 As String
        Dim EPASS_Text_3 As String
        Dim EPASS_Text_4 As String
        Dim EPASS_Text_4_1 As String
        Dim EPASS_Text_5 As String
        Dim EPASS_Text_6 As String
        Dim EPASS_Text_7 As String
        Dim EPASS_Text_8 As String
        Dim EPASS_Text_9 As String

        Dim EPASS_Text_10 As String
        Dim EPASS_Text_11 As String
        Dim EPASS_Text_12 As String
        Dim EPASS_Text_13 As String
        Dim EPASS_Text_14 As String

        Dim EPASS_Text_15 As String
        Dim EPASS_Text_16 As String
        Dim EPASS_Text_17 As String
        Dim EPASS_Text_18 As String
        Dim EPASS_Text_19 As String
        Dim EPASS_Text_20 As String
        Dim EPASS_Text_21 As String

        Dim EPASS_Zahl_1 As Single
        Dim EPASS_Zahl_2 As Single
        Dim EPASS_Zahl_3 As Single

        Dim EPASS_Check_1 As Boolean
        Dim EPASS_Check_2 As Boolean
        Dim EPASS_Check_3 As Boolean
        Dim EPASS_Check_4 As Boolean
        Dim EPASS_Check_5 As Boolean
        Dim EPASS_Check_6 As Boolean
        Dim EPASS_Check_7 As Boolean
        Dim EPASS_Check_8 As Boolean
        Dim EPASS_Check_9 As Boolean
        Dim EPASS_Check_10 As Boolean
        Dim EPASS_Check_11 As Boolean
        Dim EPASS_Check_12 As Boolean
        Dim EPASS_Check_13 As Boolean
        Dim EPASS_Check_14 As Boolean
        Dim EPASS_Check_15 As Boolean
        Dim EPASS_Check_16 As Boolean
        Dim EPASS_Check_17 As Boolean
        Dim EPASS_Check_18 As Boolean

    End Structure

    ''' <summary>
    ''' The single store behind all the properties. Because this is a field of a value type, the
    ''' setters' "Me.Steuerelement.X = value" changes the stored copy in place; if it were turned
    ''' into a property, those assignments would change a temporary copy and be lost.
    ''' </summary>
    Dim Steuerelement As VarSE

    ''' <summary>
    ''' The properties from here down are plain pass-throughs to the same-named field of
    ''' Steuerelement. They neither validate nor redraw, so a caller sets the values it needs and
    ''' then calls Aktualisieren once.
    ''' </summary>
    Public Property EPASS_Bildname As String
        Get
            Return Me.Steuerelement.EPASS_Bildname
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Bildname = value
        End Set
    End Property
    Public Property EPASS_Foto As String
        Get
            Return Me.Steuerelement.EPASS_Foto
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Foto = value
        End Set
    End Property
    Public Property DatenPfad As String
        Get
            Return Me.Steuerelement.DatenPfad
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.DatenPfad = value
        End Set
    End Property
    Public Property EPASS_Text_0 As String
        Get
            Return Me.Steuerelement.EPASS_Text_0
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_0 = value
        End Set
    End Property
    Public Property EPASS_Text_1 As String
        Get
            Return Me.Steuerelement.EPASS_Text_1
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_1 = value
        End Set
    End Property
    Public Property EPASS_Text_2 As String
        Get
            Return Me.Steuerelement.EPASS_Text_2
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_2 = value
        End Set
    End Property
    Public Property EPASS_Text_3 As String
        Get
            Return Me.Steuerelement.EPASS_Text_3
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_3 = value
        End Set
    End Property
    Public Property EPASS_Text_4 As String
        Get
            Return Me.Steuerelement.EPASS_Text_4
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_4 = value
        End Set
    End Property
    Public Property EPASS_Text_4_1 As String
        Get
            Return Me.Steuerelement.EPASS_Text_4_1
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_4_1 = value
        End Set
    End Property
    Public Property EPASS_Text_5 As String
        Get
            Return Me.Steuerelement.EPASS_Text_5
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_5 = value
        End Set
    End Property
    Public Property EPASS_Text_6 As String
        Get
            Return Me.Steuerelement.EPASS_Text_6
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_6 = value
        End Set
    End Property
    Public Property EPASS_Text_7 As String
        Get
            Return Me.Steuerelement.EPASS_Text_7
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_7 = value
        End Set
    End Property
    Public Property EPASS_Text_8 As String
        Get
            Return Me.Steuerelement.EPASS_Text_8
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_8 = value
        End Set
    End Property
    Public Property EPASS_Text_9 As String
        Get
            Return Me.Steuerelement.EPASS_Text_9
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_9 = value
        End Set
    End Property
    Public Property EPASS_Text_10 As String
        Get
            Return Me.Steuerelement.EPASS_Text_10
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_10 = value
        End Set
    End Property
    Public Property EPASS_Text_11 As String
        Get
            Return Me.Steuerelement.EPASS_Text_11
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_11 = value
        End Set
    End Property
    Public Property EPASS_Text_12 As String
        Get
            Return Me.Steuerelement.EPASS_Text_12
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_12 = value
        End Set
    End Property
    Public Property EPASS_Text_13 As String
        Get
            Return Me.Steuerelement.EPASS_Text_13
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_13 = value
        End Set
    End Property
    Public Property EPASS_Text_14 As String
        Get
            Return Me.Steuerelement.EPASS_Text_14
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_14 = value
        End Set
    End Property
    Public Property EPASS_Text_15 As String
        Get
            Return Me.Steuerelement.EPASS_Text_15
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_15 = value
        End Set
    End Property
    Public Property EPASS_Text_16 As String
        Get
            Return Me.Steuerelement.EPASS_Text_16
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_16 = value
        End Set
    End Property
    Public Property EPASS_Text_17 As String
        Get
            Return Me.Steuerelement.EPASS_Text_17
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_17 = value
        End Set
    End Property
    Public Property EPASS_Text_18 As String
        Get
            Return Me.Steuerelement.EPASS_Text_18
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_18 = value
        End Set
    End Property
    Public Property EPASS_Text_19 As String
        Get
            Return Me.Steuerelement.EPASS_Text_19
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_19 = value
        End Set
    End Property
    Public Property EPASS_Text_20 As String
        Get
            Return Me.Steuerelement.EPASS_Text_20
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_20 = value
        End Set
    End Property
    Public Property EPASS_Text_21 As String
        Get
            Return Me.Steuerelement.EPASS_Text_21
        End Get
        Set(ByVal value As String)
            Me.Steuerelement.EPASS_Text_21 = value
        End Set
    End Property
    ''' <summary>
    ''' The three numbers are stored as Single and only turned into text while drawing: the first
    ''' and third with no decimals, the second with two decimals and a " m²" suffix.
    ''' </summary>
    Public Property EPASS_Zahl_1 As Single
        Get
            Return Me.Steuerelement.EPASS_Zahl_1
        End Get
        Set(ByVal value As Single)
            Me.Steuerelement.EPASS_Zahl_1 = value
        End Set
    End Property
    Public Property EPASS_Zahl_2 As Single
        Get
            Return Me.Steuerelement.EPASS_Zahl_2
        End Get
        Set(ByVal value As Single)
            Me.Steuerelement.EPASS_Zahl_2 = value
        End Set
    End Property
    Public Property EPASS_Zahl_3 As Single
        Get
            Return Me.Steuerelement.EPASS_Zahl_3
        End Get
        Set(ByVal value As Single)
            Me.Steuerelement.EPASS_Zahl_3 = value
        End Set
    End Property
    ''' <summary>
    ''' Each flag only decides whether a cross is drawn in its box; false leaves the printed empty
    ''' box from the background visible.
    ''' </summary>
    Public Property EPASS_Check_1 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_1
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_1 = value
        End Set
    End Property
    Public Property EPASS_Check_2 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_2
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_2 = value
        End Set
    End Property
    Public Property EPASS_Check_3 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_3
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_3 = value
        End Set
    End Property
    Public Property EPASS_Check_4 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_4
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_4 = value
        End Set
    End Property
    Public Property EPASS_Check_5 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_5
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_5 = value
        End Set
    End Property
    Public Property EPASS_Check_6 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_6
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_6 = value
        End Set
    End Property
    Public Property EPASS_Check_7 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_7
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_7 = value
        End Set
    End Property
    Public Property EPASS_Check_8 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_8
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_8 = value
        End Set
    End Property
    Public Property EPASS_Check_9 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_9
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_9 = value
        End Set
    End Property
    Public Property EPASS_Check_10 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_10
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_10 = value
        End Set
    End Property
    Public Property EPASS_Check_11 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_11
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_11 = value
        End Set
    End Property
    Public Property EPASS_Check_12 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_12
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_12 = value
        End Set
    End Property
    Public Property EPASS_Check_13 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_13
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_13 = value
        End Set
    End Property
    Public Property EPASS_Check_14 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_14
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_14 = value
        End Set
    End Property
    Public Property EPASS_Check_15 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_15
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_15 = value
        End Set
    End Property
    Public Property EPASS_Check_16 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_16
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_16 = value
        End Set
    End Property
    Public Property EPASS_Check_17 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_17
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_17 = value
        End Set
    End Property
    Public Property EPASS_Check_18 As Boolean
        Get
            Return Me.Steuerelement.EPASS_Check_18
        End Get
        Set(ByVal value As Boolean)
            Me.Steuerelement.EPASS_Check_18 = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the paint styles, applies the defaults and then draws once, so the control shows the
    ''' blank form as soon as it is created.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.ResizeRedraw Or
                     ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.UserPaint, True)
        ' Clear has to run before the first drawing so that DatenPfad and the first text field
        ' hold their defaults, both in the image and for a later Picture call.
        Me.Clear()
        Call Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Resets only the data folder and the first text field. Every other field keeps its value, so
    ''' this is not a full reset, and it does not redraw.
    ''' </summary>
    Public Sub Clear()
        ' The default output folder is the application's own directory; Picture saves under a
        ' "temp" subfolder of it.
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
        ' Gives the first text field a fixed default string. That field is drawn centred in the
        ' top cell.
        Steuerelement.EPASS_Text_0 = "08.08.2020"
    End Sub

    ''' <summary>
    ''' The public way to redraw after changing properties, because Grafik_Aktualisieren is private.
    ''' </summary>
    Public Sub Aktualisieren()
        Call Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Any resize rebuilds the whole bitmap. The bitmap size itself is fixed, and the PictureBox's
    ''' Zoom mode does the scaling to the new size.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Call Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Exports the current image as DatenPfad\temp\&lt;EPASS_Bildname&gt;.Png. An empty name shows
    ''' a message and exports nothing. Any exception is caught and dropped, so a failed export gives
    ''' the caller no signal.
    ''' </summary>
    Public Sub Picture()
        Try
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Uses the image already shown in the PictureBox, so properties changed since the last
            ' Aktualisieren do not appear in the file.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & Steuerelement.EPASS_Bildname & ".Png", ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the parameterless overload, but appends "_" and Zusatz to the file name. For
    ''' example, name "Haus" with Zusatz 2 gives DatenPfad\temp\Haus_2.Png.
    ''' </summary>
    Public Sub Picture(ByVal Zusatz As Single)
        Try
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Zusatz is turned into text by implicit conversion, so a fractional value brings the
            ' current culture's decimal separator into the file name.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & Steuerelement.EPASS_Bildname & "_" & Zusatz & ".Png", ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Exports to a path supplied by the caller instead of the stored one. Pfad and Name are joined
    ''' with no separator added, so Pfad must already end with a path separator. For example,
    ''' "C:\out\" with "Seite" and Zusatz 1 gives C:\out\Seite_1.Png.
    ''' </summary>
    Public Sub Picture(ByVal Pfad As String, ByVal Name As String, ByVal Zusatz As Single)
        Try
            ' "Or" evaluates both sides; either one empty is enough to show the message and return
            ' without exporting.
            If Pfad = "" Or Name = "" Then
                MsgBox("Bitte einen Pfad und Dateinamen definieren.")
                Exit Sub
            End If
            Bild_speichern(PictureBox.Image, Pfad & Name & "_" & Zusatz & ".Png", ImageFormat.Png)
        Catch ex As Exception
            ' Unlike the other two overloads, this one reports a failure by showing the
            ' exception's stack trace.
            MsgBox(ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new bitmap from the current field values and then swaps it into the PictureBox. If
    ''' any step throws, the exception is dropped and the PictureBox keeps its previous image.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Try
            ' Two font sizes are used: 21 for the single large left-aligned line of EPASS_Text_1,
            ' and 17 for everything else.
            Dim Schriftart_17 As New Font("Arial", 17, FontStyle.Regular)
            Dim Schriftart_21 As New Font("Arial", 21, FontStyle.Regular)
            Dim Schriftfarbe As New SolidBrush(Color.Black)
            ' A 2 px pen draws the two diagonals of each check-box cross.
            Dim Linienfarbe As New Pen(Color.Black, 2)

            Dim Text As String
            Dim PosX, PosX1, PosX2, PosY, PosY1, PosY2 As Single
            ' OffsetX1 and OffsetY1 move left-aligned text 5 px into its form cell, and OffsetY3
            ' moves centred text 7 px down. OffsetY2 is the line spacing for fields with more than
            ' one line.
            Dim OffsetX1 As Single = 5
            Dim OffsetY3 As Single = 7
            Dim OffsetY1 As Single = 5
            Dim OffsetY2 As Single = 25

            ' The bitmap size matches the fixed size used for the background below, so all
            ' hard-coded coordinates refer to this pixel grid whatever the control's size.
            Dim img As Bitmap = New Bitmap(1653, 2339, PixelFormat.Format32bppArgb)
            Dim gr As Graphics = Graphics.FromImage(img)
            ' White fill so that areas the background leaves open are not transparent in the
            ' 32-bit ARGB bitmap.
            gr.Clear(Color.White)

            gr.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            ' These quality settings affect only the bitmap's content and therefore also the
            ' exported PNG.
            gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' The embedded background is stretched to exactly the bitmap size, so its cells line
            ' up with the fixed coordinates below.
            gr.DrawImage(My.Resources.GEG2020_WB_Seite_1, 0, 0, 1653, 2339)

            ' The photo is optional: an empty path or a file that does not exist skips it and
            ' leaves the background visible in that area.
            If Steuerelement.EPASS_Foto <> "" Then
                If System.IO.File.Exists(Steuerelement.EPASS_Foto) Then
                    PosX1 = 1265
                    PosX2 = 1561
                    PosY1 = 448
                    PosY2 = 813
                    ' Using disposes the loaded image after drawing, which also releases the lock
                    ' that Image.FromFile keeps on the file.
                    Using Foto As Image = Image.FromFile(Steuerelement.EPASS_Foto)
                        ' Stretches the photo into a 296 x 365 box (1561 - 1265 by 813 - 448)
                        ' without keeping its aspect ratio.
                        gr.DrawImage(Foto, PosX1, PosY1, PosX2 - PosX1, PosY2 - PosY1)
                    End Using
                End If
            End If

            Text = Steuerelement.EPASS_Text_0
            PosX1 = 843
            PosX2 = 1026
            ' Centring in a cell: PosX is the cell's midpoint, here 843 + (1026 - 843) / 2 =
            ' 934.5. The draw call then subtracts half the measured text width, so a 100 px wide
            ' text starts at 884.5.
            PosX = PosX1 + (PosX2 - PosX1) / 2
            ' OffsetY3 (7) moves centred text down into its cell.
            PosY = 205 + OffsetY3
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX - (gr.MeasureString(Text, Schriftart_17).Width * 0.5), PosY)

            Text = Steuerelement.EPASS_Text_1
            PosX = 275
            PosY = 319
            ' Drawn left-aligned at the raw position with the larger font and without the 5 px
            ' offsets used for the other left-aligned fields.
            gr.DrawString(Text, Schriftart_21, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_2
            PosX1 = 1188
            PosX2 = 1458
            ' Midpoint of 1188 and 1458 is 1323; the text is centred on it in the same way as the
            ' first field.
            PosX = PosX1 + (PosX2 - PosX1) / 2
            PosY = 319 + OffsetY3
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX - (gr.MeasureString(Text, Schriftart_17).Width * 0.5), PosY)

            Text = Steuerelement.EPASS_Text_3
            PosX = 591 + OffsetX1
            PosY = 448 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_4
            PosX = 591 + OffsetX1
            PosY = 519 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)
            ' The second line of the same cell: 519 + 5 + 25 = 549, one line spacing below
            ' EPASS_Text_4 at 524.
            Text = Steuerelement.EPASS_Text_4_1
            PosX = 591 + OffsetX1
            PosY = 519 + OffsetY1 + OffsetY2
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_5
            PosX = 591 + OffsetX1
            PosY = 591 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_6
            PosX = 591 + OffsetX1
            PosY = 629 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_7
            PosX = 591 + OffsetX1
            PosY = 667 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            ' FormatNumber with 0 decimals rounds the value and uses the current regional settings
            ' for digit grouping, so the text differs between cultures.
            Text = FormatNumber(Steuerelement.EPASS_Zahl_1, 0).ToString()
            PosX = 591 + OffsetX1
            PosY = 739 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)
            ' Two decimals plus unit, for example 123.456 is shown as 123.46 m², with the decimal
            ' separator of the current culture.
            Text = FormatNumber(Steuerelement.EPASS_Zahl_2, 2).ToString() & " m²"
            PosX = 591 + OffsetX1
            PosY = 777 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_10
            PosX = 591 + OffsetX1
            PosY = 815 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_11
            PosX = 591 + OffsetX1
            PosY = 852 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            ' These two fields share row 920 and are offset horizontally to 605 and 991.
            Text = Steuerelement.EPASS_Text_12
            PosX = 600 + OffsetX1
            PosY = 920 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_13
            PosX = 986 + OffsetX1
            PosY = 920 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            ' Formatted like EPASS_Zahl_1, with no decimals.
            Text = FormatNumber(Steuerelement.EPASS_Zahl_3, 0).ToString()
            PosX = 678 + OffsetX1
            PosY = 1113 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_15
            PosX = 1251 + OffsetX1
            PosY = 1113 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_16
            PosX = 143 + OffsetX1
            PosY = 1961 + OffsetY1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)
            Text = Steuerelement.EPASS_Text_17
            PosX = 143 + OffsetX1
            PosY = 1961 + OffsetY1 + OffsetY2 * 1
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)
            Text = Steuerelement.EPASS_Text_18
            PosX = 143 + OffsetX1
            PosY = 1961 + OffsetY1 + OffsetY2 * 2
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)
            Text = Steuerelement.EPASS_Text_19
            PosX = 143 + OffsetX1
            PosY = 1961 + OffsetY1 + OffsetY2 * 3
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)
            Text = Steuerelement.EPASS_Text_20
            PosX = 143 + OffsetX1
            PosY = 1961 + OffsetY1 + OffsetY2 * 4
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX, PosY)

            Text = Steuerelement.EPASS_Text_21
            PosX1 = 1377
            PosX2 = 1542
            ' Midpoint of 1377 and 1542 is 1459.5. Like the other centred fields, this one is
            ' shifted down by OffsetY3 to 2078.
            PosX = PosX1 + (PosX2 - PosX1) / 2
            PosY = 2071 + OffsetY3
            gr.DrawString(Text, Schriftart_17, Schriftfarbe, PosX - (gr.MeasureString(Text, Schriftart_17).Width * 0.5), PosY)

            ' Each flag draws an X as two diagonals of its box. Here the box is 773..786 by
            ' 789..803, so the lines run (773,789)-(786,803) and (773,803)-(786,789).
            If Steuerelement.EPASS_Check_1 = True Then
                PosX1 = 773
                PosX2 = 786
                PosY1 = 789
                PosY2 = 803
                ' The first line goes from top-left to bottom-right; the second swaps the y values
                ' to go from bottom-left to top-right.
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_2 = True Then
                PosX1 = 607
                PosX2 = 620
                PosY1 = 977
                PosY2 = 991
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_3 = True Then
                PosX1 = 607
                PosX2 = 620
                PosY1 = 1006
                PosY2 = 1020
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_4 = True Then
                PosX1 = 986
                PosX2 = 999
                PosY1 = 977
                PosY2 = 991
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_5 = True Then
                PosX1 = 986
                PosX2 = 999
                PosY1 = 1006
                PosY2 = 1020
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_6 = True Then
                PosX1 = 607
                PosX2 = 620
                PosY1 = 1053
                PosY2 = 1066
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_7 = True Then
                PosX1 = 607
                PosX2 = 620
                PosY1 = 1082
                PosY2 = 1095
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_8 = True Then
                PosX1 = 986
                PosX2 = 999
                PosY1 = 1053
                PosY2 = 1066
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_9 = True Then
                PosX1 = 986
                PosX2 = 999
                PosY1 = 1082
                PosY2 = 1095
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_10 = True Then
                PosX1 = 607
                PosX2 = 620
                PosY1 = 1167
                PosY2 = 1181
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_11 = True Then
                PosX1 = 607
                PosX2 = 620
                PosY1 = 1197
                PosY2 = 1209
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_12 = True Then
                PosX1 = 958
                PosX2 = 971
                PosY1 = 1167
                PosY2 = 1181
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_13 = True Then
                PosX1 = 1280
                PosX2 = 1293
                PosY1 = 1167
                PosY2 = 1181
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            ' The boxes from here on are 14 px wide instead of 13 px, and they lie in the left
            ' column at x 157..171 or further right.
            If Steuerelement.EPASS_Check_14 = True Then
                PosX1 = 157
                PosX2 = 171
                PosY1 = 1467
                PosY2 = 1481
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_15 = True Then
                PosX1 = 157
                PosX2 = 171
                PosY1 = 1543
                PosY2 = 1557
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_16 = True Then
                PosX1 = 837
                PosX2 = 851
                PosY1 = 1620
                PosY2 = 1634
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_17 = True Then
                PosX1 = 1237
                PosX2 = 1251
                PosY1 = 1620
                PosY2 = 1634
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            If Steuerelement.EPASS_Check_18 = True Then
                PosX1 = 157
                PosX2 = 171
                PosY1 = 1664
                PosY2 = 1677
                gr.DrawLine(Linienfarbe, PosX1, PosY1, PosX2, PosY2)
                gr.DrawLine(Linienfarbe, PosX1, PosY2, PosX2, PosY1)
            End If

            ' The Graphics object must be disposed before the bitmap is handed to the PictureBox,
            ' and the fonts, brush and pen are freed because a new set is created on every redraw.
            gr.Dispose() : Schriftart_17.Dispose() : Schriftart_21.Dispose() : Schriftfarbe.Dispose() : Linienfarbe.Dispose()
            ' The old image is taken before the swap and disposed after it, so the PictureBox is
            ' never left pointing at a disposed image while the bitmaps from repeated redraws are
            ' still released.
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = img
            ' On the first call the PictureBox has no image yet, so there is nothing to dispose.
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom scales the fixed-size bitmap to fit the control while keeping its proportions.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception
        End Try
    End Sub

End Class
