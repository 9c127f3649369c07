' Draws the WG2009_Seite_3 resource into a fixed 1653×2339 bitmap, adds two logos when
' EPASS_CALNETRA is True, and shows the result zoomed in PictureBox. The three public properties
' read and write the private VarSE field Steuerelement, which both the renderer and the Picture
' overloads read. Setting a property does not redraw, so Aktualisieren (or a resize) must run
' before Picture for the PNG to reflect the new settings.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Public Class Steuerelement_WB2009_Seite_3
  Public Sub New()
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()
    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    Me.SetStyle(ControlStyles.OptimizedDoubleBuffer Or _
                 ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.ResizeRedraw Or _
                 ControlStyles.UserPaint, _
                 True)

    ' Clear runs first so DatenPfad is set; EPASS_CALNETRA is still False here, so the first image
    ' has no logos.
    Clear()
    Grafik_Aktualisieren()
  End Sub

  ''' <summary>
  ''' A structure field starts with DatenPfad and EPASS_Bildname as Nothing and EPASS_CALNETRA as
  ''' False until set.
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
  ''' Resets only DatenPfad to the application folder; the other settings and the shown image stay
  ''' unchanged.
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
      ' In VB, Nothing compares equal to "", so a name that was never set also ends here.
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
      ' For example, EPASS_Bildname "Seite3" and Zusatz 2 give DatenPfad & "\temp\Seite3_2.Png";
      ' CStr formats Zusatz using the current culture.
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

      g.DrawImage(My.Resources.WG2009_Seite_3, 0, 0, Bild.Width, Bild.Height)

      If Me.Steuerelement.EPASS_CALNETRA = True Then
        ' Both logos are 122 px squares at y 120; the second starts at 1282 + 134 = 1416, leaving
        ' a 12 px gap and ending at 1538, within the 1653 px width.
        g.DrawImage(My.Resources.Logo_Telberel_60x60_4c, 1282, 120, 122, 122)
        g.DrawImage(My.Resources.Logo_Calnetra_60x60_4c, 1282 + 134, 120, 122, 122)
      End If

      g.Dispose()
      ' The new image is assigned before the old one is disposed, so PictureBox never shows a
      ' disposed image; if anything above throws, the exception is swallowed and the previous
      ' image stays.
      Dim Bild_Alt As Image = Me.PictureBox.Image
      Me.PictureBox.Image = Bild
      If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
      Me.PictureBox.SizeMode = PictureBoxSizeMode.Zoom

    Catch ex As Exception
    End Try

  End Sub

End Class
