' Renders the first page of a form as a bitmap: a background image from the resources fills a 1653
' by 2339 pixel sheet, and on top of it come an optional photo, the text fields, two formatted
' numbers and an X for each check flag that is set, all at fixed pixel coordinates. All values
' live in one VarSE structure that the public properties read and write. Setting a property does
' not redraw, so callers set the values and then call Aktualisieren; the constructor and each
' Resize also redraw. The two Picture overloads pass the image currently shown in the PictureBox
' to Bild_speichern as a PNG under DatenPfad\temp.
Imports System.Drawing.Drawing2D

Public Class Steuerelement_WB2014_Seite_1

#Region "Öffentliche Varaibeln"


    ''' <summary>
    ''' Holds every input of the page in one value: the data path, the output file name, the photo
    ''' file, fifteen texts, two numbers and fifteen check flags that Grafik_Aktualisieren turns
    ''' into marks.
    ''' </summary>
    Structure VarSE
        ' Steuerelement Startwertverwaltung
        Dim DatenPfad As String                     'Speicherort der Bilder, Parameter, etc...

        Dim EPASS_Bildname As String                'Name des eHandbuch-Bildes
        Dim EPASS_CALNETRA As Boolean                  'Ausgabe des eHandbuch-Bildes im CALNETRA-Format
        Dim EPASS_Foto As String                    'Dateiname des eHandbuch-Fotos
        Dim EPASS_Text_1 As String                  'Steuerelement: "Bauvorhaben: "
        Dim EPASS_Text_2 As String                  'Steuerelement: "Projekt: "
        Dim EPASS_Text_3 As String                  'Steuerelement: "Adresse: "
        Dim EPASS_Text_4 As String                  'Steuerelement: "Kunde: "
        Dim EPASS_Text_5 As String                  'Steuerelement: "Objekt: "
        Dim EPASS_Text_6 As String                  'Steuerelement: "Planer: "
        Dim EPASS_Text_7 As String                  'Steuerelement: "Fertigstellung: "
        Dim EPASS_Text_8 As String                  'Steuerelement: "Status: "
        Dim EPASS_Text_9 As String                  'Steuerelement: "Wärmebrücke 1"
        Dim EPASS_Text_10 As String                 'Steuerelement: "Wärmebrücke 2"
        Dim EPASS_Text_11 As String                 'Steuerelement: "Bestandsinformation 1"
        Dim EPASS_Text_12 As String                 'Steuerelement: "Bestandsinformation 2"
        Dim EPASS_Text_13 As String                 'Steuerelement: "Bestandsinformation 3"
        Dim EPASS_Text_14 As String                 'Steuerelement: "Bestandsinformation 4"
        Dim EPASS_Text_15 As String                 'Steuerelement: "Informationen"

        Dim EPASS_Zahl_1 As Single                  'Steuerelement: "Nutzeinheit: "
        Dim EPASS_Zahl_2 As Single                  'Steuerelement: "Beheizt: "

        Dim EPASS_Check_1 As Boolean                'Steuerelement: "Bisher keine Schäden"
        Dim EPASS_Check_2 As Boolean                'Steuerelement: "Mauerwerk: Ziegel"
        Dim EPASS_Check_3 As Boolean                'Steuerelement: "Mauerwerk: Kalksandstein"
        Dim EPASS_Check_4 As Boolean                'Steuerelement: "Putz: Kalkzementputz"
        Dim EPASS_Check_5 As Boolean                'Steuerelement: "Putz: Kalkputz"
        Dim EPASS_Check_6 As Boolean                'Steuerelement: "Putz: Andere"
        Dim EPASS_Check_7 As Boolean                'Steuerelement: "nicht im Bestand vorhanden"
        Dim EPASS_Check_8 As Boolean                'Steuerelement: "im Bestand vorhanden"
        Dim EPASS_Check_9 As Boolean                'Steuerelement: "keine Sockeldämmung erkennbar"
        Dim EPASS_Check_10 As Boolean               'Steuerelement: "nicht aufsteigend"
        Dim EPASS_Check_11 As Boolean               'Steuerelement: "nicht montiert"
        Dim EPASS_Check_12 As Boolean               'Steuerelement: "Schthöhe freistehend unzureichend"
        Dim EPASS_Check_13 As Boolean               'Steuerelement: "nicht rückstausicher"
        Dim EPASS_Check_14 As Boolean               'Steuerelement: "Anbindung außen am Gebäude"
        Dim EPASS_Check_15 As Boolean               'Steuerelement: "für vertikale Leitungen"
    End Structure
    ''' <summary>
    ''' Steuerelement is a field, not a property, so the setters below write into this stored
    ''' structure in place; a copy of the structure is never changed by mistake.
    ''' </summary>
    Dim Steuerelement As VarSE

#End Region

#Region "Private Variabeln"

#End Region

#Region "Eigenschaften"
    ''' <summary>
    ''' Like every property below, the setter only stores the value and triggers no redraw, so a
    ''' change becomes visible only after Aktualisieren is called or the control is resized.
    ''' </summary>
    Public Property EPASS_Bildname() As String
        Set(value As String)
            Steuerelement.EPASS_Bildname = value
        End Set
        Get
            Return Steuerelement.EPASS_Bildname
        End Get
    End Property

    Public Property EPASS_CALNETRA() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_CALNETRA = value
        End Set
        Get
            Return Steuerelement.EPASS_CALNETRA
        End Get
    End Property

    Public Property EPASS_Foto() As String
        Set(value As String)
            Steuerelement.EPASS_Foto = value
        End Set
        Get
            Return Steuerelement.EPASS_Foto
        End Get
    End Property

    ''' <summary>
    ''' Used only when building the export path in Picture; the constructor sets it through Clear,
    ''' and a caller may overwrite it afterwards.
    ''' </summary>
    Public Property DatenPfad() As String
        Set(value As String)
            Steuerelement.DatenPfad = value
        End Set
        Get
            Return Steuerelement.DatenPfad
        End Get
    End Property

    Public Property EPASS_Text_1() As String
        Set(value As String)
            Steuerelement.EPASS_Text_1 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_1
        End Get
    End Property

    Public Property EPASS_Text_2() As String
        Set(value As String)
            Steuerelement.EPASS_Text_2 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_2
        End Get
    End Property

    Public Property EPASS_Text_3() As String
        Set(value As String)
            Steuerelement.EPASS_Text_3 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_3
        End Get
    End Property

    Public Property EPASS_Text_4() As String
        Set(value As String)
            Steuerelement.EPASS_Text_4 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_4
        End Get
    End Property

    Public Property EPASS_Text_5() As String
        Set(value As String)
            Steuerelement.EPASS_Text_5 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_5
        End Get
    End Property

    Public Property EPASS_Text_6() As String
        Set(value As String)
            Steuerelement.EPASS_Text_6 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_6
        End Get
    End Property

    Public Property EPASS_Text_7() As String
        Set(value As String)
            Steuerelement.EPASS_Text_7 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_7
        End Get
    End Property

    Public Property EPASS_Text_8() As String
        Set(value As String)
            Steuerelement.EPASS_Text_8 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_8
        End Get
    End Property

    Public Property EPASS_Text_9() As String
        Set(value As String)
            Steuerelement.EPASS_Text_9 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_9
        End Get
    End Property

    Public Property EPASS_Text_10() As String
        Set(value As String)
            Steuerelement.EPASS_Text_10 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_10
        End Get
    End Property

    Public Property EPASS_Text_11() As String
        Set(value As String)
            Steuerelement.EPASS_Text_11 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_11
        End Get
    End Property

    Public Property EPASS_Text_12() As String
        Set(value As String)
            Steuerelement.EPASS_Text_12 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_12
        End Get
    End Property

    Public Property EPASS_Text_13() As String
        Set(value As String)
            Steuerelement.EPASS_Text_13 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_13
        End Get
    End Property

    Public Property EPASS_Text_14() As String
        Set(value As String)
            Steuerelement.EPASS_Text_14 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_14
        End Get
    End Property

    Public Property EPASS_Text_15() As String
        Set(value As String)
            Steuerelement.EPASS_Text_15 = value
        End Set
        Get
            Return Steuerelement.EPASS_Text_15
        End Get
    End Property

    ''' <summary>
    ''' Drawn with FormatNumber rounded to zero decimals, so a value such as 12.6 appears as 13.
    ''' </summary>
    Public Property EPASS_Zahl_1() As Single
        Set(value As Single)
            Steuerelement.EPASS_Zahl_1 = value
        End Set
        Get
            Return Steuerelement.EPASS_Zahl_1
        End Get
    End Property

    ''' <summary>
    ''' Drawn with two decimals and the suffix " m²" by Grafik_Aktualisieren.
    ''' </summary>
    Public Property EPASS_Zahl_2() As Single
        Set(value As Single)
            Steuerelement.EPASS_Zahl_2 = value
        End Set
        Get
            Return Steuerelement.EPASS_Zahl_2
        End Get
    End Property

    Public Property EPASS_Check_1() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_1 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_1
        End Get
    End Property

    Public Property EPASS_Check_2() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_2 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_2
        End Get
    End Property

    Public Property EPASS_Check_3() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_3 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_3
        End Get
    End Property

    Public Property EPASS_Check_4() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_4 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_4
        End Get
    End Property

    Public Property EPASS_Check_5() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_5 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_5
        End Get
    End Property

    Public Property EPASS_Check_6() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_6 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_6
        End Get
    End Property

    Public Property EPASS_Check_7() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_7 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_7
        End Get
    End Property

    Public Property EPASS_Check_8() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_8 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_8
        End Get
    End Property

    Public Property EPASS_Check_9() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_9 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_9
        End Get
    End Property

    Public Property EPASS_Check_10() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_10 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_10
        End Get
    End Property

    Public Property EPASS_Check_11() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_11 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_11
        End Get
    End Property

    Public Property EPASS_Check_12() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_12 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_12
        End Get
    End Property

    Public Property EPASS_Check_13() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_13 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_13
        End Get
    End Property

    Public Property EPASS_Check_14() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_14 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_14
        End Get
    End Property

    Public Property EPASS_Check_15() As Boolean
        Set(value As Boolean)
            Steuerelement.EPASS_Check_15 = value
        End Set
        Get
            Return Steuerelement.EPASS_Check_15
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Sets the paint styles, loads the start values and draws once, so the PictureBox already
    ''' shows the empty form before any property is set.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        ' Stil
        SetStyle(ControlStyles.ResizeRedraw Or _
                 ControlStyles.UserPaint Or _
                 ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.OptimizedDoubleBuffer, True)

        ' Startbedingungen laden
        Clear()

        ' Bild generieren
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Only DatenPfad is reset here; texts, numbers and check flags keep their current values, so
    ''' calling Clear later does not empty the page.
    ''' </summary>
    Public Sub Clear()
        ' Startwerte laden

        ' Dateipfade
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath             'Ablageort der Bilder, Dateien, Tabellen, etc...
    End Sub

    ''' <summary>
    ''' Public way to rebuild the image after properties were changed, since the setters do not
    ''' redraw themselves.
    ''' </summary>
    Public Sub Aktualisieren()
        ' Bild aktualisieren
        Grafik_Aktualisieren()
    End Sub

#Region "Events"

    ''' <summary>
    ''' Each size change rebuilds the bitmap; the sheet keeps its fixed pixel size, and the Zoom
    ''' mode set at the end of the drawing scales it to the new control size.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Bild aktualisieren
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Grafik wird als PNG exportiert.
    ''' </summary>
    Sub Picture()
        ' Any exception during the export is caught and ignored, so the caller gets no sign of a
        ' failed save.
        Try

            ' Dateiname
            If EPASS_Bildname = "" Then
                ' In VB a string that is Nothing also compares equal to "", so an unset name leads
                ' here as well and nothing is saved.
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' The name is built as DatenPfad, "\temp\", EPASS_Bildname and ".Png"; for example
            ' DatenPfad "Daten" and name "Plan" give "Daten\temp\Plan.Png". The image saved is the
            ' one last drawn, so properties set after the last redraw are not in the file.
            Bild_speichern(PictureBox.Image, DatenPfad & "\temp\" & EPASS_Bildname & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Grafik wird als PNG exportiert.
    ''' </summary>
    Sub Picture(ByVal Zusatz As Single)
        ' Same flow as the overload without a parameter, except that Zusatz becomes part of the
        ' file name.
        Try

            ' Dateiname
            If EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Zusatz is joined with an underscore, so name "Plan" with Zusatz 2 gives
            ' "Plan_2.Png"; the Single is turned into text with the current culture, so a
            ' fractional value such as 1.5 may appear as "1,5" or "1.5".
            Bild_speichern(PictureBox.Image, DatenPfad & "\temp\" & EPASS_Bildname & "_" & Zusatz & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds a new bitmap from scratch on each call: background, photo, texts, numbers, check
    ''' marks, and then the swap into the PictureBox. Later drawings lie on top of earlier ones. Any
    ''' exception is caught and ignored, and the PictureBox then keeps its previous image.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()

        Try

            ' Two font sizes are used: 19 only for EPASS_Text_1, and 17 for all other texts.
            Dim Schriftart_17 As New System.Drawing.Font("Arial", 17, System.Drawing.FontStyle.Regular)
            Dim Schriftart_19 As New System.Drawing.Font("Arial", 19, System.Drawing.FontStyle.Regular)
            Dim Brush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
            ' A pen two pixels wide draws the diagonals of each check mark.
            Dim Stift As New System.Drawing.Pen(System.Drawing.Color.Black, 2)
            ' The sheet size never depends on the control size; every coordinate below refers to
            ' this 1653 by 2339 pixel bitmap.
            Dim Zeichnungsblatt As New Bitmap(1653, 2339, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            ' All drawing goes through g, which is disposed before the bitmap is handed to the
            ' PictureBox.
            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Zeichnungsblatt)

            ' Zeichengrundlage vorbereiten
            g.Clear(System.Drawing.Color.White)
            ' High quality compositing, grid fitted text and smoothing make the lines and text
            ' sharper once the Zoom mode scales the sheet.
            g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' Grafik einfügen
            ' --- Deckblatt ---
            g.DrawImage(My.Resources.WG2014_Seite_1, 0, 0, 1653, 2339)

            'Foto
            If Not EPASS_Foto = "" Then
                ' The photo is drawn only if the file exists, so a wrong path just leaves the
                ' photo area of the background unchanged; Nothing and an empty path are already
                ' excluded by the check above.
                If System.IO.File.Exists(EPASS_Foto) Then
                    ' Image.FromFile keeps the file open until the image is disposed, so the Using
                    ' block closes it right after drawing and the file is not locked between
                    ' redraws.
                    Using Foto As System.Drawing.Image = System.Drawing.Image.FromFile(EPASS_Foto)
                        ' The photo is stretched into a 448 by 448 square at (1113, 489) without
                        ' keeping its aspect ratio, so for example an 800 by 600 photo gets
                        ' squeezed horizontally.
                        g.DrawImage(Foto, 1113, 489, 448, 448)
                    End Using
                End If
            End If

            ' Reference point of each text: the top left corner, or for centered text the
            ' horizontal center and the top edge.
            Dim Position_x As Single
            Dim Position_y As Single

            Dim Text As String

            ' Opposite corners of a check box; the two diagonals between them form the X.
            Dim Position_x_1 As Single
            Dim Position_x_2 As Single
            Dim Position_y_1 As Single
            Dim Position_y_2 As Single

            ' Bauvorhaben einfügen
            ' Text
            Text = "18.11.2013"
            ' This fixed text is placed the same way in every output; no property affects it.
            Position_x = 1051
            Position_y = 221
            ' Centered on x = 1051: half of the measured width is subtracted, so a text 120 pixels
            ' wide starts at 1051 - 60 = 991.
            g.DrawString(Text, Schriftart_17, Brush, Position_x - (g.MeasureString(Text, Schriftart_17).Width * 0.5), Position_y)
            Text = EPASS_Text_1
            Position_x = 270
            Position_y = 333
            ' Left aligned at (270, 333) with the larger font.
            g.DrawString(Text, Schriftart_19, Brush, Position_x, Position_y)

            ' CAFM-System abhängige Daten
            Text = EPASS_Text_2
            Position_x = 1358
            Position_y = 302
            ' Centered on x = 1358 by the same half-width calculation as the text above.
            g.DrawString(Text, Schriftart_17, Brush, Position_x - (g.MeasureString(Text, Schriftart_17).Width * 0.5), Position_y)
            Text = EPASS_Text_3
            Position_x = 543
            Position_y = 480
            ' Texts 3 to 7, the two numbers and text 8 share x = 543 and lie 49 pixels apart, from
            ' y = 480 down to y = 823.
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            Text = EPASS_Text_4
            Position_x = 543
            Position_y = 529
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            Text = EPASS_Text_5
            Position_x = 543
            Position_y = 578
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            Text = EPASS_Text_6
            Position_x = 543
            Position_y = 627
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            Text = EPASS_Text_7
            Position_x = 543
            Position_y = 676
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            ' FormatNumber follows the regional settings, so 1234.6 appears with the group
            ' separator of the current culture, for example "1.235" or "1,235".
            Text = FormatNumber(EPASS_Zahl_1, 0)
            Position_x = 543
            Position_y = 725
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            ' Always two decimals, so 85.5 appears as "85,50 m²" or "85.50 m²", depending on the
            ' culture.
            Text = FormatNumber(EPASS_Zahl_2, 2) & " m²"
            Position_x = 543
            Position_y = 774
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            Text = EPASS_Text_8
            Position_x = 543
            Position_y = 823
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            ' Texts 9 and 10 share the row y = 905 and start at x = 608 and x = 1248.
            Text = EPASS_Text_9
            Position_x = 608
            Position_y = 905
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            Text = EPASS_Text_10
            Position_x = 1248
            Position_y = 905
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)

            ' Ankreuzfeld
            ' Bisher keine Schäden
            If EPASS_Check_1 Then
                ' Each check mark uses the same pattern: a box about 12 by 13 pixels, here from
                ' (727, 783) to (739, 796).
                Position_x_1 = 727
                Position_y_1 = 783
                Position_x_2 = 739
                Position_y_2 = 796
                ' First diagonal, from top left to bottom right.
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                ' Second diagonal, from bottom left to top right, made by swapping the y values;
                ' together with the line above it gives the X.
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Mauerwerk: Ziegel
            If EPASS_Check_2 Then
                ' Each flag is tested on its own, so flags that look exclusive, such as the two
                ' masonry options, can both be marked at once; the code does not enforce a choice.
                Position_x_1 = 550
                Position_y_1 = 962
                Position_x_2 = 562
                Position_y_2 = 975
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Mauerwerk: Kalksandstein
            If EPASS_Check_3 Then
                Position_x_1 = 550
                Position_y_1 = 996
                Position_x_2 = 562
                Position_y_2 = 1008
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Putz: Kalkzementputz
            If EPASS_Check_4 Then
                Position_x_1 = 808
                Position_y_1 = 962
                Position_x_2 = 820
                Position_y_2 = 975
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Putz: Kalkputz
            If EPASS_Check_5 Then
                Position_x_1 = 808
                Position_y_1 = 996
                Position_x_2 = 820
                Position_y_2 = 1008
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Putz: Andere
            If EPASS_Check_6 Then
                Position_x_1 = 1390
                Position_y_1 = 962
                Position_x_2 = 1402
                Position_y_2 = 975
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Sockeldämmung: nicht im Bestand vorhanden
            If EPASS_Check_7 Then
                Position_x_1 = 550
                Position_y_1 = 1041
                Position_x_2 = 562
                Position_y_2 = 1054
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Sockeldämmung: im Bestand vorhanden
            If EPASS_Check_8 Then
                Position_x_1 = 550
                Position_y_1 = 1074
                Position_x_2 = 562
                Position_y_2 = 1087
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Sockeldämmung: keine Sockeldämmung erkennbar
            If EPASS_Check_9 Then
                Position_x_1 = 928
                Position_y_1 = 1041
                Position_x_2 = 941
                Position_y_2 = 1054
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Sockeldämmung: nicht aufsteigend
            If EPASS_Check_10 Then
                Position_x_1 = 1351
                Position_y_1 = 1041
                Position_x_2 = 1363
                Position_y_2 = 1054
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' nicht montiert
            If EPASS_Check_11 Then
                ' Flags 11, 12 and 15 lie in the left column at x = 141 to 154; their boxes are 13
                ' pixels wide.
                Position_x_1 = 141
                Position_y_1 = 1422
                Position_x_2 = 154
                Position_y_2 = 1435
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Schthöhe freistehend unzureichend
            If EPASS_Check_12 Then
                Position_x_1 = 141
                Position_y_1 = 1531
                Position_x_2 = 154
                Position_y_2 = 1544
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' nicht rückstausicher
            If EPASS_Check_13 Then
                Position_x_1 = 831
                Position_y_1 = 1623
                Position_x_2 = 844
                Position_y_2 = 1636
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' Anbindung außen am Gebäude
            If EPASS_Check_14 Then
                Position_x_1 = 1161
                Position_y_1 = 1623
                Position_x_2 = 1173
                Position_y_2 = 1636
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If
            ' für vertikale Leitungen
            If EPASS_Check_15 Then
                Position_x_1 = 141
                Position_y_1 = 1669
                Position_x_2 = 154
                Position_y_2 = 1681
                g.DrawLine(Stift, Position_x_1, Position_y_1, Position_x_2, Position_y_2)
                g.DrawLine(Stift, Position_x_1, Position_y_2, Position_x_2, Position_y_1)
            End If

            ' Texts 11 to 14 are stacked at x = 264, 40 pixels apart, from y = 1950 to y = 2070.
            Text = EPASS_Text_11
            Position_x = 264
            Position_y = 1950
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            Text = EPASS_Text_12
            Position_x = 264
            Position_y = 1990
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            Text = EPASS_Text_13
            Position_x = 264
            Position_y = 2030
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            Text = EPASS_Text_14
            Position_x = 264
            Position_y = 2070
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)
            ' Shares the row y = 2070 with text 14 but starts further right, at x = 881.
            Text = EPASS_Text_15
            Position_x = 881
            Position_y = 2070
            g.DrawString(Text, Schriftart_17, Brush, Position_x, Position_y)


            ' Bild ausgeben
            g.Dispose() : Schriftart_17.Dispose() : Schriftart_19.Dispose() : Brush.Dispose() : Stift.Dispose()
            ' The old image is kept before the new one is assigned.
            Dim Bild_Alt As Image = Me.PictureBox.Image
            ' The bitmap is not disposed here; the PictureBox shows it and the next redraw
            ' disposes it.
            Me.PictureBox.Image = Zeichnungsblatt
            ' It is disposed only after the PictureBox points to the new bitmap, so the control
            ' never holds a disposed image while painting; reversing the order could make a paint
            ' fail. On the first call there is no old image.
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom scales the fixed-size sheet to the control size and keeps its aspect ratio, so
            ' resizing never cuts off part of the page.
            Me.PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception
        End Try
    End Sub

End Class
