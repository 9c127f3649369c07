''' <summary>
''' Shows the page image from resource WG2014_Seite_5 in a PictureBox and can write it out as a PNG
''' file. Grafik_Aktualisieren paints that resource onto a new white 1653 x 2339 bitmap and replaces
''' the displayed image; the constructor, every resize and Aktualisieren trigger it. Picture passes
''' the displayed image to Bild_speichern under a name made from DatenPfad and EPASS_Bildname.
''' </summary>
Public Class Steuerelement_WB2014_Seite_5
    Public Structure VarSE
        Dim DatenPfad As String

        ''' <summary>
        ''' Bildname
        ''' </summary>
        Dim EPASS_Bildname As String

        ''' <summary>
        ''' Ytong, Bimsstein, Xella
        ''' </summary>
        Dim EPASS_YTONG As Boolean
    End Structure

    ''' <summary>
    ''' Single store for every setting; because VarSE is a value type, the property setters write
    ''' into this field's members directly.
    ''' </summary>
    Dim Steuerelement As VarSE

    ''' <summary>
    ''' Bildname
    ''' </summary>
    Public Property EPASS_Bildname() As String
        Get
            Return Steuerelement.EPASS_Bildname
        End Get
        Set(ByVal value As String)
            Steuerelement.EPASS_Bildname = value
        End Set
    End Property


    ''' <summary>
    ''' Ytong, Bimsstein, Xella
    ''' </summary>
    Public Property EPASS_YTONG() As Boolean
        Get
            Return Steuerelement.EPASS_YTONG
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.EPASS_YTONG = value
        End Set
    End Property

    ''' <summary>
    ''' Verzeichnis
    ''' </summary>
    Public Property DatenPfad() As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(ByVal value As String)
            Steuerelement.DatenPfad = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        ' Runs ahead of the first render so DatenPfad defaults to the application folder until a
        ' caller replaces it.
        Clear()

        Call Grafik_Aktualisieren()
    End Sub


    Public Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    Public Sub Aktualisieren()
        Call Grafik_Aktualisieren()
    End Sub

    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Call Grafik_Aktualisieren()
    End Sub

    Public Sub Picture()
        Try
            ' Without a name the save is refused with a message and no file name is assembled.
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Example: DatenPfad D:\Data with EPASS_Bildname Seite5 gives D:\Data\temp\Seite5.Png;
            ' an exception during the save is swallowed by the empty Catch.
            Bild_speichern(Me.PictureBox.Image, Steuerelement.DatenPfad & "\temp\" + Steuerelement.EPASS_Bildname + ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Picture(ByVal Zusatz As Single)
        Try
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' The Single is formatted with the current culture, so Seite5 with 1.5 yields
            ' Seite5_1,5.Png under a German culture and Seite5_1.5.Png under an English one.
            Bild_speichern(Me.PictureBox.Image, Steuerelement.DatenPfad & "\temp\" + Steuerelement.EPASS_Bildname & "_" & Zusatz & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Grafik_Aktualisieren()
        Try

            Dim _bmp As Bitmap
            _bmp = New Bitmap(1653, 2339, Imaging.PixelFormat.Format32bppArgb) ' A4: 1653 x 2339 px, A3: 2339 x 3307 px

            Dim _g As Graphics = Drawing.Graphics.FromImage(_bmp)
            _g.Clear(Color.White)


            _g.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
            _g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit

            _g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality

            _g.DrawImage(My.Resources.WG2014_Seite_5, 0, 0, 1653, 2339)

            _g.Dispose()
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = _bmp
            ' Disposing happens only after the swap, so the PictureBox never references a freed
            ' bitmap; the first call finds no previous image.
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom fits the fixed-size page into the control with its aspect ratio kept, so a
            ' resize redraws a bitmap of the same size.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception
        End Try
    End Sub

End Class
