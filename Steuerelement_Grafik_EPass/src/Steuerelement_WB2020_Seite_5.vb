' Renders a fixed page form as a bitmap with one date overlaid, shows it in a PictureBox, and can
' save that image as a PNG file. The properties read and write a private structure that holds the
' data folder, the image name and the date text. The constructor sets defaults through Clear and
' then draws. Grafik_Aktualisieren rebuilds the whole bitmap on each call, from Aktualisieren or a
' resize. The Picture overloads save whatever image is currently shown.
Imports System.Drawing.Bitmap
Imports System.Drawing.Image

Public Class Steuerelement_WB2020_Seite_5
    Private Steuerelement As VarSE
    Public Structure VarSE
        Dim DatenPfad As String
        Dim EPASS_Bildname As String
        Dim EPASS_Text_0 As String
    End Structure

    Public Property EPASS_Bildname As String
        Get
            Return Me.Steuerelement.EPASS_Bildname
        End Get
        Set(value As String)
            Me.Steuerelement.EPASS_Bildname = value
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

    Public Property EPASS_Text_0 As String
        Get
            Return Me.Steuerelement.EPASS_Text_0
        End Get
        Set(value As String)
            Me.Steuerelement.EPASS_Text_0 = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        ' Clear must run before drawing so that the date text and the data folder have values;
        ' EPASS_Bildname stays unset.
        Clear()
        Grafik_Aktualisieren()
    End Sub

    Public Sub Clear()
        DatenPfad = My.Application.Info.DirectoryPath
        EPASS_Text_0 = "08.08.2020"
    End Sub

    Public Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Grafik_Aktualisieren()
    End Sub

    Public Sub Picture()
        Try
            ' EPASS_Bildname is never given a default, so this overload shows the message until a
            ' caller sets a name.
            If Me.Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Any failure is swallowed by the empty Catch.
            Bild_speichern(PictureBox.Image, Me.Steuerelement.DatenPfad & "\temp\" & Me.Steuerelement.EPASS_Bildname & ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Picture(ByVal Zusatz As Single)
        Try
            If Me.Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' The Single is turned into text by concatenation, so a Zusatz of 2 gives the file
            ' name ending "_2.Png".
            Bild_speichern(PictureBox.Image, Me.Steuerelement.DatenPfad & "\temp\" & Me.Steuerelement.EPASS_Bildname & "_" & Zusatz & ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Picture(ByVal Pfad As String, ByVal Name As String, ByVal Zusatz As Single)
        Try
            ' Pfad and Name are joined with no separator, so Pfad must already end with one.
            If Pfad = "" Or Name = "" Then
                MsgBox("Bitte einen Pfad und Dateinamen definieren.")
                Exit Sub
            End If
            Bild_speichern(PictureBox.Image, Pfad & Name & "_" & Zusatz & ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Grafik_Aktualisieren()
        Try
            Dim Font_17 As New Font("Arial", 17, FontStyle.Regular)
            Dim Schriftfarbe As New SolidBrush(Color.Black)
            ' The canvas always has this fixed size, whatever the control's size, and the
            ' background resource is stretched to fill it.
            Dim Bild = New System.Drawing.Bitmap(1653, 2339, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

            Dim Grafik As Graphics = Graphics.FromImage(Bild)
            Grafik.Clear(Color.White)


            Grafik.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            Grafik.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            Grafik.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            Grafik.DrawImage(My.Resources.GEG2020_WB_Seite_5, 0, 0, 1653, 2339)

            Dim FZ1 As Single = 5

            Dim S1, X11, X12, Y1 As Single
            Dim Datum = EPASS_Text_0


            ' Schriftfarbe = schwarz
            X11 = 843
            X12 = 1026
            ' This centres the text between the two x positions: 843 + (1026 - 843) / 2 = 934.5,
            ' and half the measured text width is then subtracted.
            S1 = X11 + (X12 - X11) / 2
            Y1 = 205 + FZ1
            Grafik.DrawString(Datum, Font_17, Schriftfarbe, S1 - (Grafik.MeasureString(Datum, Font_17).Width * 0.5), Y1)

            Grafik.Dispose() : Font_17.Dispose() : Schriftfarbe.Dispose()
            ' The new image is assigned before the old one is disposed, so the PictureBox never
            ' holds a disposed image.
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = Bild
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom scales the fixed-size bitmap to fit the control while keeping its aspect ratio.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception
        End Try
    End Sub

End Class
