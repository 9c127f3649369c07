''' <summary>
''' Draws a fixed 700 by 450 schematic of a ventilation system into a bitmap and shows it in the
''' PictureBox, scaled with Zoom. The public properties only write into the private VarSE structure,
''' and nothing is redrawn by setting them. The picture is rebuilt in Grafik_Aktualisieren, which
''' runs on Aktualisieren and on every resize, so callers set the values first and then call
''' Aktualisieren. When Aktiv is True, Erzeuger_Berechnung and the four presence flags choose which
''' resource images are layered into the roof area, and a house outline is then drawn over them. The
''' current image can be saved below DatenPfad\temp with the Picture overloads, or copied to the
''' clipboard from the menu.
''' </summary>
Public Class Steuerelement_Lueftung_4701_Grafik
    ''' <summary>
    ''' Backing store for every property. As a structure it starts with Aktiv and all flags False,
    ''' Erzeuger_Berechnung 0 and DatenPfad Nothing, and Clear sets only the path.
    ''' </summary>
    Dim Steuerelement As VarSE
    Public Structure VarSE
        Dim DatenPfad As String
        Dim Aktiv As Boolean
        Dim Erzeuger_Berechnung As Single
        Dim Abluftanlage_vorhanden As Boolean
        Dim WRG_vorhanden As Boolean
        Dim WP_vorhanden As Boolean
        Dim HR_vorhanden As Boolean
    End Structure
    Public Property Aktiv As Boolean
        Get
            Return Steuerelement.Aktiv
        End Get
        Set(value As Boolean)
            Steuerelement.Aktiv = value
        End Set
    End Property
    Public Property Erzeuger_Berechnung As Single
        Get
            Return Steuerelement.Erzeuger_Berechnung
        End Get
        Set(value As Single)
            Steuerelement.Erzeuger_Berechnung = value
        End Set
    End Property

    Public Property Abluftanlage_vorhanden As Boolean
        Get
            Return Steuerelement.Abluftanlage_vorhanden
        End Get
        Set(value As Boolean)
            Steuerelement.Abluftanlage_vorhanden = value
        End Set
    End Property
    Public Property WRG_vorhanden As Boolean
        Get
            Return Steuerelement.WRG_vorhanden
        End Get
        Set(value As Boolean)
            Steuerelement.WRG_vorhanden = value
        End Set
    End Property
    Public Property WP_vorhanden As Boolean
        Get
            Return Steuerelement.WP_vorhanden
        End Get
        Set(value As Boolean)
            Steuerelement.WP_vorhanden = value
        End Set
    End Property
    Public Property HR_vorhanden As Boolean
        Get
            Return Steuerelement.HR_vorhanden
        End Get
        Set(value As Boolean)
            Steuerelement.HR_vorhanden = value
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
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Turns on user painting with optimized double buffering and a repaint whenever the
        ' control is resized.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.UserPaint Or _
                    ControlStyles.OptimizedDoubleBuffer _
                    Or ControlStyles.ResizeRedraw, True)
        ' Clear runs before the first drawing so that DatenPfad is set. At this point Aktiv is
        ' still False, so the first picture shows only the outline.
        Clear()
        Grafik_Aktualisieren()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Resets only DatenPfad, to the application folder. The flags and Erzeuger_Berechnung keep
    ''' their current values.
    ''' </summary>
    Public Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath

    End Sub
    Public Sub Aktualisieren()
        Me.Grafik_Aktualisieren()
    End Sub

    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The bitmap stays 700x450 on every resize, and Zoom scales it to the new size while
        ' keeping its aspect ratio.
        Grafik_Aktualisieren()
    End Sub

    Public Sub Picture()
        Try
            ' Any exception during saving is swallowed, so the caller gets no sign that the file
            ' was not written.
            Bild_speichern(Me.PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Lueftung_Grafik_4701.Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Public Sub Picture(ByVal Zusatz As Single)
        Try
            ' The & operator turns Zusatz into text using the current culture: 2 gives
            ' ..._4701_2.Png, and 1.5 gives ..._4701_1,5.Png under a German culture.
            Bild_speichern(Me.PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Lueftung_Grafik_4701_" & Zusatz & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub Menu_Zwischenablage_Click(sender As Object, e As EventArgs) Handles Menu_Zwischenablage.Click
        ' Clears the clipboard, then puts the bitmap currently shown in the PictureBox on it.
        Clipboard.Clear()
        Clipboard.SetImage(Me.PictureBox.Image)
    End Sub
    Private Sub Grafik_Aktualisieren()
        Try
            Dim bmp As New Bitmap(700, 450, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim gr As Graphics = Graphics.FromImage(bmp)
            gr.Clear(Color.White)
            gr.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
            gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality

            If Steuerelement.Aktiv Then
                ' Select Case on a Single matches exact values only. 0, 1 and 2 draw the component
                ' layers, 3 draws the Hersteller image, and any other value, such as 1.5 or 4,
                ' leaves the roof area empty.
                Select Case Steuerelement.Erzeuger_Berechnung
                    Case 0, 1, 2
                        ' Abluft is drawn first into the same 125,50,450x150 rectangle, so any
                        ' combination image drawn below is painted on top of it.
                        If Steuerelement.Abluftanlage_vorhanden Then
                            gr.DrawImage(My.Resources.Abluft, 125, 50, 450, 150)
                        End If
                        ' The six tests that follow exclude each other over WRG, WP and HR, so at
                        ' most one of them draws. The combinations drawn are WRG only, WP only,
                        ' WRG+HR, WP+HR, WRG+WP and all three. HR alone, or none of the three,
                        ' draws nothing.
                        If Steuerelement.WRG_vorhanden And Steuerelement.WP_vorhanden = False And Steuerelement.HR_vorhanden = False Then
                            gr.DrawImage(My.Resources.WRG, 125, 50, 450, 150)
                        End If
                        If Steuerelement.WRG_vorhanden = False And Steuerelement.WP_vorhanden And Steuerelement.HR_vorhanden = False Then
                            gr.DrawImage(My.Resources.WP, 125, 50, 450, 150)
                        End If
                        If Steuerelement.WRG_vorhanden And Steuerelement.WP_vorhanden = False And Steuerelement.HR_vorhanden Then
                            gr.DrawImage(My.Resources.WRG_HR, 125, 50, 450, 150)
                        End If
                        If Steuerelement.WRG_vorhanden = False And Steuerelement.WP_vorhanden And Steuerelement.HR_vorhanden Then
                            gr.DrawImage(My.Resources.WP_HR, 125, 50, 450, 150)
                        End If
                        If Steuerelement.WRG_vorhanden = True And Steuerelement.WP_vorhanden = True And Steuerelement.HR_vorhanden = False Then
                            gr.DrawImage(My.Resources.WRG_WP, 125, 50, 450, 150)
                        End If
                        If Steuerelement.WRG_vorhanden = True And Steuerelement.WP_vorhanden = True And Steuerelement.HR_vorhanden = True Then
                            gr.DrawImage(My.Resources.WRG_WP_HR, 125, 50, 450, 150)
                        End If
                    Case 3

                        gr.DrawImage(My.Resources.Hersteller, 125, 50, 450, 150)
                End Select

            End If
            ' The outline is drawn after the images so that it stays on top. The walls run from x
            ' 125 to 575 between y 185 and 350, and the roof rises from the wall tops to the apex
            ' at (350, 50), so the image rectangle (y 50 to 200) sits in the roof.
            gr.DrawLine(Pens.Black, 125, 185, 575, 185)
            gr.DrawLine(Pens.Black, 125, 350, 575, 350)
            gr.DrawLine(Pens.Black, 125, 185, 350, 50)
            gr.DrawLine(Pens.Black, 350, 50, 575, 185)
            gr.DrawLine(Pens.Black, 125, 185, 125, 350)
            gr.DrawLine(Pens.Black, 575, 185, 575, 350)
            gr.Dispose()

            ' The new bitmap is assigned first and the old one disposed afterwards, so the
            ' PictureBox never holds a disposed image and old bitmaps do not build up.
            Dim altesBild As Image = Me.PictureBox.Image
            Me.PictureBox.Image = bmp
            If altesBild IsNot Nothing Then altesBild.Dispose()
            Me.PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception
            ' On any failure the method leaves quietly and the previously shown image stays in
            ' place.
            Exit Sub
        End Try
    End Sub

End Class
