' Renders one form page as a 1653 x 2339 pixel bitmap and shows it zoomed in the PictureBox. The
' application fills the public properties, which only store values in the Steuerelement structure,
' and then calls Aktualisieren to redraw. Grafik_Aktualisieren draws the page resource, then a
' header made by a separate Steuerelement_WB_Label control, then texts and numbers centred in
' fixed boxes, and finally crosses for the check flags. The header goes through the file system:
' it is written as a PNG under DatenPfad\temp and read back before drawing, so that folder has to
' exist and be writable. The Picture overloads save the image currently shown as a PNG.
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Public Class Steuerelement_WB2020_Seite_2
    ' ***** Für Steuerelement beginnen ***** 
    Structure VarSE                                   ' Properties für Datenaustausch Steuerelement <-> Anwendung
        ''' <summary>
        ''' Base folder for the header file and for the default Picture target. The code appends
        ''' "\temp\" to it itself.
        ''' </summary>
        Dim DatenPfad As String
        ''' <summary>
        ''' Base file name for Picture() and Picture(Zusatz). An empty value makes both show a
        ''' message and save nothing.
        ''' </summary>
        Dim EPASS_Bildname As String
        ''' <summary>
        ''' Number used in the temporary header file name; for example, 1 gives Label_1.Png. Clear
        ''' sets it to 0 or 1.
        ''' </summary>
        Dim Bildnummer As Integer
        ''' <summary>
        ''' Text_0 and Text_1 are centred in boxes at 17 pt. Text_2 and Text_3 are drawn
        ''' left-aligned at x = 144 in 15 pt.
        ''' </summary>
        Dim EPASS_Text_0 As String
        Dim EPASS_Text_1 As String
        Dim EPASS_Text_2 As String
        Dim EPASS_Text_3 As String
        ''' <summary>
        ''' Zahl_1 and Zahl_2 go only into the header label. The other numbers are printed on the
        ''' page as formatted text.
        ''' </summary>
        Dim EPASS_Zahl_0 As Single
        Dim EPASS_Zahl_1 As Single
        Dim EPASS_Zahl_2 As Single
        Dim EPASS_Zahl_3 As Single
        Dim EPASS_Zahl_4 As Single
        Dim EPASS_Zahl_5 As Single
        Dim EPASS_Zahl_6 As Single
        Dim EPASS_Zahl_7 As Single
        Dim EPASS_Zahl_8 As Single
        Dim EPASS_Zahl_9 As Single
        Dim EPASS_Zahl_10 As Single
        Dim EPASS_Zahl_11 As Single
        Dim EPASS_Zahl_12 As Single
        Dim EPASS_Zahl_13 As Single
        Dim EPASS_Zahl_14 As Single
        Dim EPASS_Zahl_15 As Single
        ''' <summary>
        ''' Each true flag draws a cross into a fixed box of roughly 14 pixels square. A false flag
        ''' draws nothing.
        ''' </summary>
        Dim EPASS_Check_1 As Boolean
        Dim EPASS_Check_2 As Boolean
        Dim EPASS_Check_3 As Boolean
        Dim EPASS_Check_4 As Boolean
        Dim EPASS_Check_5 As Boolean
        Dim EPASS_Check_6 As Boolean
        Dim EPASS_Check_7 As Boolean
    End Structure
    Dim Steuerelement As VarSE                        ' Deklaration als Variable (Instanz der Struktur VarSE) 

    ''' <summary>
    ''' Each property only reads or writes the matching structure field. Setting a value does not
    ''' redraw, so Aktualisieren has to be called after the last change for it to appear.
    ''' </summary>
    Public Property EPASS_Bildname As String
        Get
            Return Steuerelement.EPASS_Bildname
        End Get
        Set(value As String)
            Steuerelement.EPASS_Bildname = value
        End Set
    End Property

    Public Property Bildnummer As Integer
        Get
            Return Steuerelement.Bildnummer
        End Get
        Set(value As Integer)
            Steuerelement.Bildnummer = value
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

    Public Property EPASS_Zahl_0 As Single
        Get
            Return Steuerelement.EPASS_Zahl_0
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_0 = value
        End Set
    End Property

    Public Property EPASS_Zahl_1 As Single
        Get
            Return Steuerelement.EPASS_Zahl_1
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_1 = value
        End Set
    End Property

    Public Property EPASS_Zahl_2 As Single
        Get
            Return Steuerelement.EPASS_Zahl_2
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_2 = value
        End Set
    End Property

    Public Property EPASS_Zahl_3 As Single
        Get
            Return Steuerelement.EPASS_Zahl_3
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_3 = value
        End Set
    End Property

    Public Property EPASS_Zahl_4 As Single
        Get
            Return Steuerelement.EPASS_Zahl_4
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_4 = value
        End Set
    End Property

    Public Property EPASS_Zahl_5 As Single
        Get
            Return Steuerelement.EPASS_Zahl_5
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_5 = value
        End Set
    End Property

    Public Property EPASS_Zahl_6 As Single
        Get
            Return Steuerelement.EPASS_Zahl_6
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_6 = value
        End Set
    End Property

    Public Property EPASS_Zahl_7 As Single
        Get
            Return Steuerelement.EPASS_Zahl_7
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_7 = value
        End Set
    End Property

    Public Property EPASS_Zahl_8 As Single
        Get
            Return Steuerelement.EPASS_Zahl_8
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_8 = value
        End Set
    End Property

    Public Property EPASS_Zahl_9 As Single
        Get
            Return Steuerelement.EPASS_Zahl_9
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_9 = value
        End Set
    End Property

    Public Property EPASS_Zahl_10 As Single
        Get
            Return Steuerelement.EPASS_Zahl_10
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_10 = value
        End Set
    End Property

    Public Property EPASS_Zahl_11 As Single
        Get
            Return Steuerelement.EPASS_Zahl_11
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_11 = value
        End Set
    End Property

    Public Property EPASS_Zahl_12 As Single
        Get
            Return Steuerelement.EPASS_Zahl_12
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_12 = value
        End Set
    End Property

    Public Property EPASS_Zahl_13 As Single
        Get
            Return Steuerelement.EPASS_Zahl_13
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_13 = value
        End Set
    End Property

    Public Property EPASS_Zahl_14 As Single
        Get
            Return Steuerelement.EPASS_Zahl_14
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_14 = value
        End Set
    End Property

    Public Property EPASS_Zahl_15 As Single
        Get
            Return Steuerelement.EPASS_Zahl_15
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_15 = value
        End Set
    End Property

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

    Public Property EPASS_Check_4 As Boolean
        Get
            Return Steuerelement.EPASS_Check_4
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_4 = value
        End Set
    End Property

    Public Property EPASS_Check_5 As Boolean
        Get
            Return Steuerelement.EPASS_Check_5
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_5 = value
        End Set
    End Property

    Public Property EPASS_Check_6 As Boolean
        Get
            Return Steuerelement.EPASS_Check_6
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_6 = value
        End Set
    End Property

    Public Property EPASS_Check_7 As Boolean
        Get
            Return Steuerelement.EPASS_Check_7
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_7 = value
        End Set
    End Property
    ' ***** Für Steuerelement enden ******


    Public Sub New()
        InitializeComponent()                               ' Dieser Aufruf ist für den Designer erforderlich.
        ' UserPaint together with AllPaintingInWmPaint and OptimizedDoubleBuffer paints the
        ' control through a back buffer to avoid flicker. ResizeRedraw invalidates the whole
        ' control on each size change.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)

        ' Clear runs before the first render so that the header file path already has a DatenPfad.
        ' The first image therefore shows every value as empty, zero or unchecked.
        Clear()
        Grafik_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Resets DatenPfad to the application folder and sets a new Bildnummer. All other values keep
    ''' whatever was set before.
    ''' </summary>
    Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
        ' The product of three Rnd values lies in [0, 1), so rounding to zero decimals gives 0 or
        ' 1. For example, 0.9 * 0.8 * 0.7 = 0.504 rounds to 1, while 0.5 * 0.5 * 0.5 = 0.125
        ' rounds to 0.
        Steuerelement.Bildnummer = Math.Round(Rnd() * Rnd() * Rnd, 0)

    End Sub

    ''' <summary>
    ''' Public entry point for redrawing after properties change. It runs the same full render as
    ''' construction and resize.
    ''' </summary>
    Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub


    ''' <summary>
    ''' Each resize re-renders the whole page, including writing and reading the header file, even
    ''' though the bitmap size is fixed and Zoom mode already scales it.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Grafik_Aktualisieren()
    End Sub

    Sub Picture()
        Try
            ' An empty name stops with a message. Every exception, such as a missing temp folder
            ' or no image yet, is caught and ignored, so the caller gets no sign that saving
            ' failed.
            If Steuerelement.EPASS_Bildname = "" Then MsgBox("Bitte einen Dateinamen definieren.") : Exit Sub
            ' Example: DatenPfad C:\App with Bildname Seite2 gives C:\App\temp\Seite2.Png.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + Steuerelement.EPASS_Bildname + ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works like Picture() but appends an underscore and the number. CStr follows the current
    ''' culture, so 2.5 becomes 2,5 under German settings, giving Seite2_2,5.Png.
    ''' </summary>
    Sub Picture(Zusatz As Single)
        Try
            If Steuerelement.EPASS_Bildname = "" Then MsgBox("Bitte einen Dateinamen definieren.") : Exit Sub
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + Steuerelement.EPASS_Bildname + "_" + CStr(Zusatz) + ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves to any folder. Pfad is joined directly to Name, so it must end in a separator, as in
    ''' the header call that passes DatenPfad + "\temp\".
    ''' </summary>
    Sub Picture(Pfad As String, Name As String, Zusatz As Single)
        Try
            ' Or does not short-circuit, so both strings are checked. If either is empty, the
            ' message is shown and the method returns without saving.
            If Pfad = "" Or Name = "" Then MsgBox("Bitte einen Pfad und Dateinamen definieren.") : Exit Sub
            Bild_speichern(PictureBox.Image, Pfad + Name + "_" + CStr(Zusatz) + ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new bitmap on every call and swaps it into the PictureBox only after all drawing
    ''' has succeeded. Any exception, such as a missing resource, leaves the old image on screen and
    ''' is not reported.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Try
            Dim Schriftart_Text_11 = New Font("Arial", 11, FontStyle.Regular)
            Dim Schriftart_Text_15 = New Font("Arial", 15, FontStyle.Regular)
            Dim Schriftart_Text_17 = New Font("Arial", 17, FontStyle.Regular)
            Dim Schriftart_Text_28 = New Font("Arial", 28, FontStyle.Regular)
            Dim Zeichenbrush = New SolidBrush(System.Drawing.Color.Black)
            Dim Zeichenstift = New Pen(Color.Black, 2)
            ' Fixed page size in pixels. All coordinates below are in this space, independent of
            ' the control size, because the PictureBox zooms the result.
            Dim Grafik = New Bitmap(1653, 2339, Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim GrafikObj As Graphics = Graphics.FromImage(Grafik)
            GrafikObj.Clear(Color.White)
            GrafikObj.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
            GrafikObj.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            GrafikObj.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ' The page resource is stretched over the full bitmap, so every fixed coordinate below
            ' assumes this template's layout.
            GrafikObj.DrawImage(My.Resources.Resources.GEG2020_WB_Seite_2, 0, 0, 1653, 2339)

            Dim Text As String ' enthält den aktuellen Textinhalt
            ' Centring rule used below: xm = x1 + (x2 - x1) / 2, and the text starts at xm minus
            ' half its measured width.
            Dim x1, x2, xm As Single ' Text mittig innerhalb der x1 und x2 Koordinaten
            Dim y1, y2 As Single
            Dim yoff As Single

            ' Startwerte
            ' Offsets are added to the base y of a row so that the text sits inside the form field
            ' instead of on its top edge.
            Const Zeile_0_Text_y_Versatz As Single = 7
            Const Zeile_2_Text_y_Versatz As Single = 2
            Const Zeile_3_Text_y_Versatz As Single = 10

            ' >>> Kopfzeile >>>
            Dim Steuerelement_Label As New Steuerelement_WB_Label
            Steuerelement_Label.Clear()
            Steuerelement_Label.DatenPfad = Steuerelement.DatenPfad
            Steuerelement_Label.Bildname = "Label"
            Steuerelement_Label.Wert_EE = Steuerelement.EPASS_Zahl_1
            Steuerelement_Label.Wert_PE = Steuerelement.EPASS_Zahl_2
            Steuerelement_Label.EnEV = 1
            Steuerelement_Label.Aktualisieren()
            ' Writes the header under DatenPfad\temp with the name Label and Bildnummer passed as
            ' Single. The path read back below is built from the same folder, the prefix Label_
            ' and Bildnummer, so both steps depend on the same two values.
            Steuerelement_Label.Picture(Steuerelement.DatenPfad + "\temp\", "Label", CType(Steuerelement.Bildnummer, Single))
            ' If the label file cannot be read, Bild_laden throws and the outer Catch skips all
            ' drawing below. The control then keeps its previous image. The label is stretched
            ' into a 1284 x 350 box at (200, 525).
            GrafikObj.DrawImage(Bild_laden(Steuerelement.DatenPfad + "\temp\" + "Label_" + CType(Steuerelement.Bildnummer, String) + ".Png"), 200, 525, 1284, 350) ' Kopfzeile' 
            ' <<< Kopfzeile <<<

            ' >>> Liegenschaftsinformationen >>>
            Text = Steuerelement.EPASS_Text_0
            ' Example: the box from 843 to 1026 gives xm = 934.5, so text 100 pixels wide starts
            ' at 884.5. The y value adds the row offset, here 205 + 7 = 212.
            x1 = 843
            x2 = 1026
            xm = x1 + (x2 - x1) / 2
            yoff = 205 + Zeile_0_Text_y_Versatz
            ' MeasureString includes some padding in the width it returns, so the centring is
            ' close but not exact to the pixel.
            GrafikObj.DrawString(Text, Schriftart_Text_17, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_17).Width) * 0.5), yoff)

            Text = Steuerelement.EPASS_Text_1
            x1 = 1188
            x2 = 1458
            xm = x1 + (x2 - x1) / 2
            yoff = 319 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_17, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_17).Width) * 0.5), yoff)

            Text = Steuerelement.EPASS_Text_2
            ' Left-aligned at a fixed x with no layout rectangle, so long text is neither wrapped
            ' nor centred and can run past the field.
            xm = 144
            yoff = 1492 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_15, Zeichenbrush, xm, yoff)

            Text = Steuerelement.EPASS_Text_3
            xm = 144
            yoff = 1534 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_15, Zeichenbrush, xm, yoff)

            ' Zeile_2
            Text = FormatNumber(Steuerelement.EPASS_Zahl_0, 1).ToString
            x1 = 1030
            x2 = 1181
            xm = x1 + (x2 - x1) / 2
            yoff = 470 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_17, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_17).Width) * 0.5), yoff)

            Text = FormatNumber(Steuerelement.EPASS_Zahl_3, 1).ToString
            x1 = 239
            x2 = 322
            xm = x1 + (x2 - x1) / 2
            yoff = 958 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_17, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_17).Width) * 0.5), yoff)

            Text = FormatNumber(Steuerelement.EPASS_Zahl_4, 1).ToString
            x1 = 665
            x2 = 747
            xm = x1 + (x2 - x1) / 2
            yoff = 958 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_17, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_17).Width) * 0.5), yoff)

            ' Zahl_5 and Zahl_6 are shown with three decimals; for example, 0.12345 gives 0.123.
            Text = FormatNumber(Steuerelement.EPASS_Zahl_5, 3).ToString
            x1 = 239
            x2 = 322
            xm = x1 + (x2 - x1) / 2
            yoff = 1054 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_17, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_17).Width) * 0.5), yoff)

            Text = FormatNumber(Steuerelement.EPASS_Zahl_6, 3).ToString
            x1 = 665
            x2 = 747
            xm = x1 + (x2 - x1) / 2
            yoff = 1054 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_17, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_17).Width) * 0.5), yoff)

            ' Zahl_7 is the largest figure at 28 pt and uses the 10-pixel offset of its own row: y
            ' = 1184 + 10 = 1194.
            Text = FormatNumber(Steuerelement.EPASS_Zahl_7, 1).ToString
            x1 = 1210
            x2 = 1415
            xm = x1 + (x2 - x1) / 2
            yoff = 1184 + Zeile_3_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_28, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_28).Width) * 0.5), yoff)

            ' Zahl_8 to Zahl_13 fill a grid of two columns (597 to 668 and 711 to 783) and three
            ' rows at y 1492, 1534 and 1574. The first two rows share their height with Text_2 and
            ' Text_3.
            Text = FormatNumber(Steuerelement.EPASS_Zahl_8, 1).ToString
            x1 = 597
            x2 = 668
            xm = x1 + (x2 - x1) / 2
            yoff = 1492 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_15, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_15).Width) * 0.5), yoff)

            Text = FormatNumber(Steuerelement.EPASS_Zahl_9, 1).ToString
            x1 = 711
            x2 = 783
            xm = x1 + (x2 - x1) / 2
            yoff = 1492 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_15, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_15).Width) * 0.5), yoff)

            Text = FormatNumber(Steuerelement.EPASS_Zahl_10, 1).ToString
            x1 = 597
            x2 = 668
            xm = x1 + (x2 - x1) / 2
            yoff = 1534 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_15, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_15).Width) * 0.5), yoff)

            Text = FormatNumber(Steuerelement.EPASS_Zahl_11, 1).ToString
            x1 = 711
            x2 = 783
            xm = x1 + (x2 - x1) / 2
            yoff = 1534 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_15, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_15).Width) * 0.5), yoff)

            Text = FormatNumber(Steuerelement.EPASS_Zahl_12, 1).ToString
            x1 = 597
            x2 = 668
            xm = x1 + (x2 - x1) / 2
            yoff = 1574 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_15, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_15).Width) * 0.5), yoff)

            Text = FormatNumber(Steuerelement.EPASS_Zahl_13, 1).ToString
            x1 = 711
            x2 = 783
            xm = x1 + (x2 - x1) / 2
            yoff = 1574 + Zeile_0_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_15, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_15).Width) * 0.5), yoff)

            ' The last two numbers use 11 pt with the smaller 2-pixel offset; for example, y =
            ' 1909 + 2 = 1911.
            Text = FormatNumber(Steuerelement.EPASS_Zahl_14, 1).ToString
            x1 = 688
            x2 = 728
            xm = x1 + (x2 - x1) / 2
            yoff = 1909 + Zeile_2_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_11, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_11).Width) * 0.5), yoff)

            Text = FormatNumber(Steuerelement.EPASS_Zahl_15, 1).ToString
            x1 = 578
            x2 = 617
            xm = x1 + (x2 - x1) / 2
            yoff = 1936 + Zeile_2_Text_y_Versatz
            GrafikObj.DrawString(Text, Schriftart_Text_11, Zeichenbrush, CSng(xm - (GrafikObj.MeasureString(Text, Schriftart_Text_11).Width) * 0.5), yoff)

            ' Each cross is the two diagonals of one small box: (x1, y1) to (x2, y2) and (x1, y2)
            ' to (x2, y1). Check_1 to Check_4 are stacked at x 923 in 32-pixel steps, from 917 to
            ' 1013.
            If Steuerelement.EPASS_Check_1 = True Then
                x1 = 923
                x2 = 937
                y1 = 917
                y2 = 930
                GrafikObj.DrawLine(Zeichenstift, x1, y1, x2, y2)
                GrafikObj.DrawLine(Zeichenstift, x1, y2, x2, y1)
            End If
            If Steuerelement.EPASS_Check_2 = True Then
                x1 = 923
                x2 = 937
                y1 = 949
                y2 = 962
                GrafikObj.DrawLine(Zeichenstift, x1, y1, x2, y2)
                GrafikObj.DrawLine(Zeichenstift, x1, y2, x2, y1)
            End If
            If Steuerelement.EPASS_Check_3 = True Then
                x1 = 923
                x2 = 937
                y1 = 981
                y2 = 994
                GrafikObj.DrawLine(Zeichenstift, x1, y1, x2, y2)
                GrafikObj.DrawLine(Zeichenstift, x1, y2, x2, y1)
            End If
            If Steuerelement.EPASS_Check_4 = True Then
                x1 = 923
                x2 = 937
                y1 = 1013
                y2 = 1026
                GrafikObj.DrawLine(Zeichenstift, x1, y1, x2, y2)
                GrafikObj.DrawLine(Zeichenstift, x1, y2, x2, y1)
            End If
            ' Check_5 sits alone further left, and Check_6 and Check_7 share x 155 lower on the
            ' page, 70 pixels apart.
            If Steuerelement.EPASS_Check_5 = True Then
                x1 = 561
                x2 = 575
                y1 = 1125
                y2 = 1139
                GrafikObj.DrawLine(Zeichenstift, x1, y1, x2, y2)
                GrafikObj.DrawLine(Zeichenstift, x1, y2, x2, y1)
            End If
            If Steuerelement.EPASS_Check_6 = True Then
                x1 = 155
                x2 = 168
                y1 = 1816
                y2 = 1829
                GrafikObj.DrawLine(Zeichenstift, x1, y1, x2, y2)
                GrafikObj.DrawLine(Zeichenstift, x1, y2, x2, y1)
            End If
            If Steuerelement.EPASS_Check_7 = True Then
                x1 = 155
                x2 = 168
                y1 = 1886
                y2 = 1900
                GrafikObj.DrawLine(Zeichenstift, x1, y1, x2, y2)
                GrafikObj.DrawLine(Zeichenstift, x1, y2, x2, y1)
            End If
            ' <<< Liegenschaftsinformationen <<<

            GrafikObj.Dispose() : Schriftart_Text_11.Dispose() : Schriftart_Text_15.Dispose() : Schriftart_Text_17.Dispose() : Schriftart_Text_28.Dispose() : Zeichenbrush.Dispose() : Zeichenstift.Dispose()
            ' The old image is kept until the new one is assigned, so the PictureBox never refers
            ' to a disposed image. On the first render the old image is Nothing and nothing is
            ' disposed.
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = Grafik
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom scales the fixed-size page to fit the control while keeping its aspect ratio.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception
        End Try
    End Sub

End Class
