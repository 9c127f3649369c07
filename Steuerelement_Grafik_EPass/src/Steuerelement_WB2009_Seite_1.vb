' Renders one fixed-layout page as a bitmap and shows it in the control's PictureBox, or saves it
' as a PNG file. Every input sits in one private structure that the public properties read and
' write directly. Setting a property does not redraw anything. Grafik_Aktualisieren rebuilds the
' whole page from the structure and runs in the constructor, on every resize and when
' Aktualisieren is called. The Picture overloads save whatever image the PictureBox currently
' holds, so callers set the properties, call Aktualisieren and only then save.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class Steuerelement_WB2009_Seite_1

    ''' <summary>
    ''' Holds every value the page needs, so one Grafik_Aktualisieren pass can read all inputs from
    ''' a single place.
    ''' </summary>
    Structure VarSE
        ''' <summary>
        ''' Base folder for saved files; the Picture overloads append "\temp\" and the file name to
        ''' it, and Clear sets it to the application folder.
        ''' </summary>
        Dim DatenPfad As String

        ' Input
        Dim EPASS_Bildname As String
        ''' <summary>
        ''' When True, the renderer draws two logo images side by side in the top right area of the
        ''' page.
        ''' </summary>
        Dim EPASS_CALNETRA As Boolean
        ''' <summary>
        ''' Full path of an image file; it is drawn only if it is non-empty and the file exists,
        ''' otherwise the photo area stays as the background shows it.
        ''' </summary>
        Dim EPASS_Foto As String
        Dim EPASS_Text_1 As String
        Dim EPASS_Text_2 As String
        Dim EPASS_Text_3 As String
        Dim EPASS_Text_4 As String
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
        ''' <summary>
        ''' Rendered rounded to whole numbers, for example 3.6 is drawn as "4".
        ''' </summary>
        Dim EPASS_Zahl_1 As Single
        ''' <summary>
        ''' Rendered with two decimals and " m²" appended, for example 123.456 becomes "123.46 m²"
        ''' in the current culture's number format.
        ''' </summary>
        Dim EPASS_Zahl_2 As Single
        ''' <summary>
        ''' Each check field that is True gets a small cross drawn at its own fixed position on the
        ''' page.
        ''' </summary>
        Dim EPASS_Check_1 As Boolean
        Dim EPASS_Check_2 As Boolean
        Dim EPASS_Check_3 As Boolean
        Dim EPASS_Check_4 As Boolean
        Dim EPASS_Check_5 As Boolean
        Dim EPASS_Check_6 As Boolean
        Dim EPASS_Check_7 As Boolean
        Dim EPASS_Check_8 As Boolean
        Dim EPASS_Check_9 As Boolean

    End Structure

    ''' <summary>
    ''' The only store for the control's inputs; the properties below read and write its fields
    ''' directly, with no checks.
    ''' </summary>
    Dim Steuerelement As VarSE

#Region "EPASS Einstellungen - Pfade und Bezeichnung"

#End Region

#Region "EPASS Daten"

    ''' <summary>
    ''' Each property in this region is a plain pass-through to the matching field of Steuerelement,
    ''' and none of them triggers a redraw.
    ''' </summary>
    Property EPASS_Bildname As String
        Get
            EPASS_Bildname = Steuerelement.EPASS_Bildname
        End Get
        Set(ByVal neu_EPASS_Bildname As String)
            Steuerelement.EPASS_Bildname = neu_EPASS_Bildname
        End Set
    End Property

    Property EPASS_CALNETRA As Boolean
        Get
            EPASS_CALNETRA = Steuerelement.EPASS_CALNETRA
        End Get
        Set(ByVal neu_EPASS_CALNETRA As Boolean)
            Steuerelement.EPASS_CALNETRA = neu_EPASS_CALNETRA
        End Set
    End Property

    Property EPASS_Foto As String
        Get
            EPASS_Foto = Steuerelement.EPASS_Foto
        End Get
        Set(ByVal neu_EPASS_Foto As String)
            Steuerelement.EPASS_Foto = neu_EPASS_Foto
        End Set
    End Property

    Property DatenPfad As String
        Get
            DatenPfad = Steuerelement.DatenPfad
        End Get
        Set(ByVal neu_DatenPfad As String)
            Steuerelement.DatenPfad = neu_DatenPfad
        End Set
    End Property
    Property EPASS_Text_1 As String
        Get
            EPASS_Text_1 = Steuerelement.EPASS_Text_1
        End Get
        Set(ByVal neu_EPASS_Text_1 As String)
            Steuerelement.EPASS_Text_1 = neu_EPASS_Text_1
        End Set
    End Property
    Property EPASS_Text_2 As String
        Get
            EPASS_Text_2 = Steuerelement.EPASS_Text_2
        End Get
        Set(ByVal neu_EPASS_Text_2 As String)
            Steuerelement.EPASS_Text_2 = neu_EPASS_Text_2
        End Set
    End Property
    Property EPASS_Text_3 As String
        Get
            EPASS_Text_3 = Steuerelement.EPASS_Text_3
        End Get
        Set(ByVal neu_EPASS_Text_3 As String)
            Steuerelement.EPASS_Text_3 = neu_EPASS_Text_3
        End Set
    End Property
    Property EPASS_Text_4 As String
        Get
            EPASS_Text_4 = Steuerelement.EPASS_Text_4
        End Get
        Set(ByVal neu_EPASS_Text_4 As String)
            Steuerelement.EPASS_Text_4 = neu_EPASS_Text_4
        End Set
    End Property
    Property EPASS_Text_5 As String
        Get
            EPASS_Text_5 = Steuerelement.EPASS_Text_5
        End Get
        Set(ByVal neu_EPASS_Text_5 As String)
            Steuerelement.EPASS_Text_5 = neu_EPASS_Text_5
        End Set
    End Property
    Property EPASS_Text_6 As String
        Get
            EPASS_Text_6 = Steuerelement.EPASS_Text_6
        End Get
        Set(ByVal neu_EPASS_Text_6 As String)
            Steuerelement.EPASS_Text_6 = neu_EPASS_Text_6
        End Set
    End Property
    Property EPASS_Text_7 As String
        Get
            EPASS_Text_7 = Steuerelement.EPASS_Text_7
        End Get
        Set(ByVal neu_EPASS_Text_7 As String)
            Steuerelement.EPASS_Text_7 = neu_EPASS_Text_7
        End Set
    End Property
    Property EPASS_Text_8 As String
        Get
            EPASS_Text_8 = Steuerelement.EPASS_Text_8
        End Get
        Set(ByVal neu_EPASS_Text_8 As String)
            Steuerelement.EPASS_Text_8 = neu_EPASS_Text_8
        End Set
    End Property
    Property EPASS_Text_9 As String
        Get
            EPASS_Text_9 = Steuerelement.EPASS_Text_9
        End Get
        Set(ByVal neu_EPASS_Text_9 As String)
            Steuerelement.EPASS_Text_9 = neu_EPASS_Text_9
        End Set
    End Property
    Property EPASS_Text_10 As String
        Get
            EPASS_Text_10 = Steuerelement.EPASS_Text_10
        End Get
        Set(ByVal neu_EPASS_Text_10 As String)
            Steuerelement.EPASS_Text_10 = neu_EPASS_Text_10
        End Set
    End Property
    Property EPASS_Text_11 As String
        Get
            EPASS_Text_11 = Steuerelement.EPASS_Text_11
        End Get
        Set(ByVal neu_EPASS_Text_11 As String)
            Steuerelement.EPASS_Text_11 = neu_EPASS_Text_11
        End Set
    End Property
    Property EPASS_Text_12 As String
        Get
            EPASS_Text_12 = Steuerelement.EPASS_Text_12
        End Get
        Set(ByVal neu_EPASS_Text_12 As String)
            Steuerelement.EPASS_Text_12 = neu_EPASS_Text_12
        End Set
    End Property
    Property EPASS_Text_13 As String
        Get
            EPASS_Text_13 = Steuerelement.EPASS_Text_13
        End Get
        Set(ByVal neu_EPASS_Text_13 As String)
            Steuerelement.EPASS_Text_13 = neu_EPASS_Text_13
        End Set
    End Property
    Property EPASS_Text_14 As String
        Get
            EPASS_Text_14 = Steuerelement.EPASS_Text_14
        End Get
        Set(ByVal neu_EPASS_Text_14 As String)
            Steuerelement.EPASS_Text_14 = neu_EPASS_Text_14
        End Set
    End Property
    Property EPASS_Zahl_1 As Single
        Get
            EPASS_Zahl_1 = Steuerelement.EPASS_Zahl_1
        End Get
        Set(ByVal neu_EPASS_Zahl_1 As Single)
            Steuerelement.EPASS_Zahl_1 = neu_EPASS_Zahl_1
        End Set
    End Property
    Property EPASS_Zahl_2 As Single
        Get
            EPASS_Zahl_2 = Steuerelement.EPASS_Zahl_2
        End Get
        Set(ByVal neu_EPASS_Zahl_2 As Single)
            Steuerelement.EPASS_Zahl_2 = neu_EPASS_Zahl_2
        End Set
    End Property
    Property EPASS_Check_1 As Boolean
        Get
            EPASS_Check_1 = Steuerelement.EPASS_Check_1
        End Get
        Set(ByVal neu_EPASS_Check_1 As Boolean)
            Steuerelement.EPASS_Check_1 = neu_EPASS_Check_1
        End Set
    End Property
    Property EPASS_Check_2 As Boolean
        Get
            EPASS_Check_2 = Steuerelement.EPASS_Check_2
        End Get
        Set(ByVal neu_EPASS_Check_2 As Boolean)
            Steuerelement.EPASS_Check_2 = neu_EPASS_Check_2
        End Set
    End Property
    Property EPASS_Check_3 As Boolean
        Get
            EPASS_Check_3 = Steuerelement.EPASS_Check_3
        End Get
        Set(ByVal neu_EPASS_Check_3 As Boolean)
            Steuerelement.EPASS_Check_3 = neu_EPASS_Check_3
        End Set
    End Property
    Property EPASS_Check_4 As Boolean
        Get
            EPASS_Check_4 = Steuerelement.EPASS_Check_4
        End Get
        Set(ByVal neu_EPASS_Check_4 As Boolean)
            Steuerelement.EPASS_Check_4 = neu_EPASS_Check_4
        End Set
    End Property
    Property EPASS_Check_5 As Boolean
        Get
            EPASS_Check_5 = Steuerelement.EPASS_Check_5
        End Get
        Set(ByVal neu_EPASS_Check_5 As Boolean)
            Steuerelement.EPASS_Check_5 = neu_EPASS_Check_5
        End Set
    End Property
    Property EPASS_Check_6 As Boolean
        Get
            EPASS_Check_6 = Steuerelement.EPASS_Check_6
        End Get
        Set(ByVal neu_EPASS_Check_6 As Boolean)
            Steuerelement.EPASS_Check_6 = neu_EPASS_Check_6
        End Set
    End Property
    Property EPASS_Check_7 As Boolean
        Get
            EPASS_Check_7 = Steuerelement.EPASS_Check_7
        End Get
        Set(ByVal neu_EPASS_Check_7 As Boolean)
            Steuerelement.EPASS_Check_7 = neu_EPASS_Check_7
        End Set
    End Property
    Property EPASS_Check_8 As Boolean
        Get
            EPASS_Check_8 = Steuerelement.EPASS_Check_8
        End Get
        Set(ByVal neu_EPASS_Check_8 As Boolean)
            Steuerelement.EPASS_Check_8 = neu_EPASS_Check_8
        End Set
    End Property
    Property EPASS_Check_9 As Boolean
        Get
            EPASS_Check_9 = Steuerelement.EPASS_Check_9
        End Get
        Set(ByVal neu_EPASS_Check_9 As Boolean)
            Steuerelement.EPASS_Check_9 = neu_EPASS_Check_9
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Turns on double-buffered user painting with repaint on resize, then renders an initial page
    ''' so the PictureBox is not empty before any data is set.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)

        ' Must run before the first render so DatenPfad already holds the application folder.
        Clear()

        Grafik_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Resets only DatenPfad, to the application folder; all text, number and check fields keep
    ''' their current values.
    ''' </summary>
    Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    ''' <summary>
    ''' Public way to redraw after setting properties, because the property setters do not redraw.
    ''' </summary>
    Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' The bitmap always has the same pixel size, so a resize only rebuilds the same page; the
    ''' PictureBox's Zoom mode scales it to the new size.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Saves the currently displayed page without a suffix; the page must have been rendered with
    ''' the wanted data first, because the saved image is whatever the PictureBox holds.
    ''' </summary>
    Overloads Sub Picture()
        Try

            ' In Visual Basic, a Nothing string also compares equal to "", so a name that was
            ' never set stops here with the message as well.
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If

            ' The file name is DatenPfad, then "\temp\", then the image name, then ".Png". A name
            ' "Seite1" ends as "...\temp\Seite1.Png". If the save fails, for example because the
            ' temp folder does not exist, the error is caught and shown, and no file is written.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + Steuerelement.EPASS_Bildname + ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same as the parameterless overload, but the number is added to the file name after an
    ''' underscore.
    ''' </summary>
    Overloads Sub Picture(Zusatz As Single)
        Try

            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If

            ' Name "Seite1" with Zusatz 2 becomes "...\temp\Seite1_2.Png"; CStr uses the current
            ' culture, so a fractional value carries that culture's decimal separator in the file
            ' name.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + Steuerelement.EPASS_Bildname + "_" + CStr(Zusatz) + ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch ex As Exception
            ' Any failure while saving is shown to the user and nothing is passed back to the
            ' caller.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a completely new page bitmap on every call, drawing the background first and then
    ''' logos, photo, texts, numbers and crosses on top. It swaps the result into the PictureBox
    ''' only after all drawing has finished.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Try

            Dim Font_17 As New Font("Arial", 17, FontStyle.Regular)
            Dim Font_19 As New Font("Arial", 19, FontStyle.Regular)
            Dim Brush_Schwarz As New SolidBrush(Color.Black)
            Dim Stift_Schwarz2 As New Pen(Color.Black, 2)
            ' The page is drawn at this fixed pixel size regardless of the control's size, so all
            ' coordinates below are absolute positions on this bitmap.
            Dim b As New Bitmap(1653, 2339, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim g As Graphics = Graphics.FromImage(b)
            Dim Zeile As String
            Dim C1, Z1, C2, Z2 As Single

            ' White base under everything; the background resource drawn next covers the same full
            ' area.
            g.Clear(Color.White)
            g.CompositingQuality = CompositingQuality.HighQuality
            g.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
            g.SmoothingMode = SmoothingMode.HighQuality

            ' The background form image is stretched to the full bitmap, and it is drawn first so
            ' every later element lands on top of it.
            g.DrawImage(My.Resources.WG2009_Seite_1, 0, 0, 1653, 2339)
            If Steuerelement.EPASS_CALNETRA Then
                ' Two 122×122 logos, at x 1282 and x 1414, leaving a 10-pixel gap between them
                ' (1282 + 122 = 1404).
                g.DrawImage(My.Resources.Logo_Telberel_60x60_4c, 1282, 120, 122, 122)
                g.DrawImage(My.Resources.Logo_Calnetra_60x60_4c, 1414, 120, 122, 122)
            End If
            If Steuerelement.EPASS_Foto <> "" Then
                If IO.File.Exists(Steuerelement.EPASS_Foto) Then
                    ' The Using block releases the loaded file right after drawing, so the photo
                    ' file is not held open between redraws.
                    Using Foto As Drawing.Image = Drawing.Image.FromFile(Steuerelement.EPASS_Foto)
                        ' The photo is forced into a 448×448 square, so an image that is not
                        ' square is stretched or squeezed.
                        g.DrawImage(Foto, 1113, 489, 448, 448)
                    End Using
                End If
            End If
            Zeile = Steuerelement.EPASS_Text_1
            ' Only the first text uses the larger font and its own position near the top of the
            ' page.
            C1 = 280 : Z1 = 325 : g.DrawString(Zeile, Font_19, Brush_Schwarz, C1, Z1)

            Zeile = Steuerelement.EPASS_Text_2
            ' Texts 2 to 8 share x = 438 and go down in steps of 64 pixels (508, 572, 636, 700,
            ' 764). The two numbers fill 828 and 892, and texts 7 and 8 continue at 955 and 1019.
            C1 = 438 : Z1 = 508 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_3
            C1 = 438 : Z1 = 572 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_4
            C1 = 438 : Z1 = 636 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_5
            C1 = 438 : Z1 = 700 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_6
            C1 = 438 : Z1 = 764 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_7
            C1 = 438 : Z1 = 955 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_8
            C1 = 438 : Z1 = 1019 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)

            Zeile = Steuerelement.EPASS_Text_9
            ' Texts 9 to 13 form a block at x = 161, stepping down 50 pixels per row from 1985 to
            ' 2185.
            C1 = 161 : Z1 = 1985 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_10
            C1 = 161 : Z1 = 2035 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_11
            C1 = 161 : Z1 = 2085 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_12
            C1 = 161 : Z1 = 2135 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = Steuerelement.EPASS_Text_13
            C1 = 161 : Z1 = 2185 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)

            Zeile = Steuerelement.EPASS_Text_14
            ' Text 14 shares the last row of the lower block (y = 2185) but starts further right
            ' at x = 881.
            C1 = 881 : Z1 = 2185 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)

            Zeile = FormatNumber(Steuerelement.EPASS_Zahl_1, 0).ToString                'Etagen
            C1 = 438 : Z1 = 828 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)
            Zeile = FormatNumber(Steuerelement.EPASS_Zahl_2, 2).ToString + " m²"        'Wohnfläche
            C1 = 438 : Z1 = 892 : g.DrawString(Zeile, Font_17, Brush_Schwarz, C1, Z1)

            If Steuerelement.EPASS_Check_1 Then
                ' A cross is two diagonals over a 12×12 square, from (C1,Z1) to (C2,Z2) and from
                ' (C1,Z2) to (C2,Z1); here that is x 452–464 and y 1093–1105.
                C1 = 452 : C2 = 464 : Z1 = 1093 : Z2 = 1105 : g.DrawLine(Stift_Schwarz2, C1, Z1, C2, Z2) : g.DrawLine(Stift_Schwarz2, C1, Z2, C2, Z1)
            End If
            If Steuerelement.EPASS_Check_2 Then
                ' Same column as the first check, one row lower; this box and those of checks 7
                ' and 8 are 11 pixels tall (1127–1138) instead of 12.
                C1 = 452 : C2 = 464 : Z1 = 1127 : Z2 = 1138 : g.DrawLine(Stift_Schwarz2, C1, Z1, C2, Z2) : g.DrawLine(Stift_Schwarz2, C1, Z2, C2, Z1)
            End If
            If Steuerelement.EPASS_Check_3 Then
                C1 = 795 : C2 = 807 : Z1 = 1093 : Z2 = 1105 : g.DrawLine(Stift_Schwarz2, C1, Z1, C2, Z2) : g.DrawLine(Stift_Schwarz2, C1, Z2, C2, Z1)
            End If
            If Steuerelement.EPASS_Check_4 Then
                C1 = 1137 : C2 = 1149 : Z1 = 1093 : Z2 = 1105 : g.DrawLine(Stift_Schwarz2, C1, Z1, C2, Z2) : g.DrawLine(Stift_Schwarz2, C1, Z2, C2, Z1)
            End If

            If Steuerelement.EPASS_Check_5 Then
                ' Checks 5, 6 and 9 share the left column at x 161–173, at different heights.
                C1 = 161 : C2 = 173 : Z1 = 1442 : Z2 = 1454 : g.DrawLine(Stift_Schwarz2, C1, Z1, C2, Z2) : g.DrawLine(Stift_Schwarz2, C1, Z2, C2, Z1)
            End If
            If Steuerelement.EPASS_Check_6 Then
                C1 = 161 : C2 = 173 : Z1 = 1514 : Z2 = 1526 : g.DrawLine(Stift_Schwarz2, C1, Z1, C2, Z2) : g.DrawLine(Stift_Schwarz2, C1, Z2, C2, Z1)
            End If
            If Steuerelement.EPASS_Check_7 Then
                ' Checks 7 and 8 share one row (y 1559–1570) and differ only in x.
                C1 = 594 : C2 = 606 : Z1 = 1559 : Z2 = 1570 : g.DrawLine(Stift_Schwarz2, C1, Z1, C2, Z2) : g.DrawLine(Stift_Schwarz2, C1, Z2, C2, Z1)
            End If
            If Steuerelement.EPASS_Check_8 Then
                C1 = 791 : C2 = 803 : Z1 = 1559 : Z2 = 1570 : g.DrawLine(Stift_Schwarz2, C1, Z1, C2, Z2) : g.DrawLine(Stift_Schwarz2, C1, Z2, C2, Z1)
            End If
            If Steuerelement.EPASS_Check_9 Then
                C1 = 161 : C2 = 173 : Z1 = 1603 : Z2 = 1615 : g.DrawLine(Stift_Schwarz2, C1, Z1, C2, Z2) : g.DrawLine(Stift_Schwarz2, C1, Z2, C2, Z1)
            End If

            ' The drawing objects are released here, but b is not, because it becomes the
            ' PictureBox image and must stay alive.
            g.Dispose() : Font_17.Dispose() : Font_19.Dispose() : Brush_Schwarz.Dispose() : Stift_Schwarz2.Dispose()
            ' The old image is held until the new one is assigned, so the PictureBox never refers
            ' to an image that is already disposed.
            Dim Bild_Alt As Drawing.Image = PictureBox.Image
            PictureBox.Image = b
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom scales the fixed-size page to fit the control while keeping its aspect ratio.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception
        End Try

    End Sub

End Class
