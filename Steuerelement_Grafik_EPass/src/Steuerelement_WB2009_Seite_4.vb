' Renders the WG2009_Seite_4 resource at a fixed 1653×2339 pixels, optionally with two logos, and
' shows it zoomed in PictureBox. The settings live in the private VarSE field Steuerelement behind
' three properties. Both the renderer and the two Picture overloads read them. Picture hands the
' currently shown image to Bild_speichern, so call Aktualisieren after changing EPASS_CALNETRA if
' the output must include or drop the logos.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Public Class Steuerelement_WB2009_Seite_4
  Public Sub New()
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()
    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or _
                 ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.ResizeRedraw Or _
                 ControlStyles.UserPaint, _
                 True)

    ' DatenPfad is set before the first render; EPASS_CALNETRA defaults to False, so no logos
    ' appear yet.
    Clear()
    Grafik_Aktualisieren()
  End Sub

  ''' <summary>
  ''' As a structure, VarSE starts out with null strings and False, so DatenPfad stays Nothing until
  ''' Clear or the setter assigns it.
  ''' </summary>
  Structure VarSE
    Dim DatenPfad As String
    Dim EPASS_Bildname As String
    Dim EPASS_CALNETRA As Boolean
  End Structure

  Public Property EPASS_Bildname() As String
    Get
      Return Me.Steuerelement.EPASS_Bildname
    End Get
    Set(value As String)
      Me.Steuerelement.EPASS_Bildname = value
    End Set
  End Property

  Public Property EPASS_CALNETRA() As Boolean
    Get
      Return Me.Steuerelement.EPASS_CALNETRA
    End Get
    Set(value As Boolean)
      Me.Steuerelement.EPASS_CALNETRA = value
    End Set
  End Property

  Public Property DatenPfad() As String
    Get
      Return Me.Steuerelement.DatenPfad
    End Get
    Set(value As String)
      Me.Steuerelement.DatenPfad = value
    End Set
  End Property
  Dim Steuerelement As VarSE


  ''' <summary>
  ''' Only DatenPfad is reset. EPASS_Bildname and EPASS_CALNETRA keep their values, and no redraw
  ''' follows.
  ''' </summary>
  Public Sub Clear()
    Me.Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
  End Sub

  Public Sub Aktualisieren()
    Grafik_Aktualisieren()
  End Sub

  Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    Grafik_Aktualisieren()
  End Sub

  Public Sub Picture()
    Try
      ' An unset EPASS_Bildname is Nothing, which VB treats as equal to "", so it is rejected as
      ' well.
      If Me.Steuerelement.EPASS_Bildname = "" Then
        MsgBox("Bitte einen Dateinamen definieren.")
        Exit Sub
      End If
      Bild_speichern(Me.PictureBox.Image, Me.Steuerelement.DatenPfad & "\temp\" & Me.Steuerelement.EPASS_Bildname & ".Png", System.Drawing.Imaging.ImageFormat.Png)
    Catch ex As Exception
    End Try
  End Sub

  Public Sub Picture(Zusatz As Single)
    Try
      If Me.Steuerelement.EPASS_Bildname = "" Then
        MsgBox("Bitte einen Dateinamen definieren.")
        Exit Sub
      End If
      ' With EPASS_Bildname "Seite4" and Zusatz 3, the path is DatenPfad & "\temp\Seite4_3.Png"; a
      ' fractional Zusatz is written in the current culture's number format.
      Bild_speichern(Me.PictureBox.Image, Me.Steuerelement.DatenPfad & "\temp\" & Me.Steuerelement.EPASS_Bildname & "_" & CStr(Zusatz) & ".Png", System.Drawing.Imaging.ImageFormat.Png)
    Catch ex As Exception
    End Try
  End Sub

  Private Sub Grafik_Aktualisieren()
    Try
      ' Bitmap erstellen
      Dim Bild As New System.Drawing.Bitmap(1653, 2339, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
      Dim g As Graphics = Graphics.FromImage(Bild)
      g.Clear(Color.White)
      g.CompositingQuality = CompositingQuality.HighQuality
      g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
      g.SmoothingMode = SmoothingMode.HighQuality

      g.DrawImage(My.Resources.WG2009_Seite_4, 0, 0, Bild.Width, Bild.Height)

      If Me.Steuerelement.EPASS_CALNETRA = True Then
        ' The logos are 122×122 at y 120. The second is shifted by 134, to x 1416, which leaves 12
        ' px between them, and it ends at x 1538.
        g.DrawImage(My.Resources.Logo_Telberel_60x60_4c, 1282, 120, 122, 122)
        g.DrawImage(My.Resources.Logo_Calnetra_60x60_4c, 1282 + 134, 120, 122, 122)
      End If

      g.Dispose()

      ' Swapping first and disposing afterwards keeps PictureBox from referencing a disposed
      ' image; an exception earlier in the Try leaves the old image displayed.
      Dim AltesBild As Image = Me.PictureBox.Image
      Me.PictureBox.Image = Bild
      If AltesBild IsNot Nothing Then AltesBild.Dispose()
      Me.PictureBox.SizeMode = PictureBoxSizeMode.Zoom

    Catch ex As Exception
    End Try

  End Sub

End Class
