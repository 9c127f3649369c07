' Renders a fixed-size page image from a background resource and shows it in the control's
' PictureBox, and can save that image as a PNG. It draws the image from values held in one private
' structure. Callers set the public properties, which only store into that structure, and then
' call Aktualisieren so that Grafik_Aktualisieren rebuilds the whole bitmap. A resize triggers the
' same rebuild. The drawing places two arrows whose horizontal offset grows with two scale values,
' draws cross marks for five flags, and writes formatted numbers and up to three text rows at
' fixed pixel positions. The Picture overloads write the image currently displayed below
' DatenPfad\temp, named after EPASS_Bildname.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text

Public Class Steuerelement_WB2009_Seite_2
    ''' <summary>
    ''' Holds every input for the drawing in one value-type structure. Fields start as Nothing, 0
    ''' and False, so an unset number still counts as 0 and is drawn. An unset text row is skipped,
    ''' because VB compares Nothing equal to "".
    ''' </summary>
    Structure VarSE
        Public DatenPfad As String

        Public EPASS_Bildname As String
        Public EPASS_CALNETRA As Boolean

        Public EPASS_Text_1 As String
        Public EPASS_Text_2 As String
        Public EPASS_Text_3 As String

        Public EPASS_Zahl_0 As Single
        Public EPASS_Zahl_1 As Single
        Public EPASS_Zahl_2 As Single
        Public EPASS_Zahl_3 As Single
        Public EPASS_Zahl_4 As Single
        Public EPASS_Zahl_5 As Single
        Public EPASS_Zahl_6 As Single
        Public EPASS_Zahl_7 As Single
        Public EPASS_Zahl_8 As Single
        Public EPASS_Zahl_9 As Single
        Public EPASS_Zahl_10 As Single
        Public EPASS_Zahl_11 As Single
        Public EPASS_Zahl_12 As Single
        Public EPASS_Zahl_13 As Single
        Public EPASS_Zahl_14 As Single
        Public EPASS_Zahl_15 As Single
        Public EPASS_Zahl_16 As Single
        Public EPASS_Zahl_17 As Single
        Public EPASS_Zahl_18 As Single
        Public EPASS_Zahl_19 As Single

        Public EPASS_Check_1 As Boolean
        Public EPASS_Check_2 As Boolean
        Public EPASS_Check_3 As Boolean
        Public EPASS_Check_4 As Boolean
        Public EPASS_Check_5 As Boolean

    End Structure

    ''' <summary>
    ''' The single instance of the input structure; the properties below read and write its fields
    ''' directly.
    ''' </summary>
    Dim Steuerelement As VarSE


    ''' <summary>
    ''' Each property below only reads or writes the matching structure field. Nothing is redrawn on
    ''' set, so call Aktualisieren after changing values to see them.
    ''' </summary>
    Public Property EPASS_Bildname() As String
        Get
            EPASS_Bildname = Steuerelement.EPASS_Bildname
        End Get
        Set(value As String)
            Steuerelement.EPASS_Bildname = value
        End Set
    End Property
    Public Property EPASS_CALNETRA() As Boolean
        Get
            EPASS_CALNETRA = Steuerelement.EPASS_CALNETRA
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_CALNETRA = value
        End Set
    End Property
    Public Property DatenPfad() As String
        Get
            DatenPfad = Steuerelement.DatenPfad
        End Get
        Set(value As String)
            Steuerelement.DatenPfad = value
        End Set
    End Property
    Public Property EPASS_Text_1() As String
        Get
            EPASS_Text_1 = Steuerelement.EPASS_Text_1
        End Get
        Set(value As String)
            Steuerelement.EPASS_Text_1 = value
        End Set
    End Property
    Public Property EPASS_Text_2() As String
        Get
            EPASS_Text_2 = Steuerelement.EPASS_Text_2
        End Get
        Set(value As String)
            Steuerelement.EPASS_Text_2 = value
        End Set
    End Property
    Public Property EPASS_Text_3() As String
        Get
            EPASS_Text_3 = Steuerelement.EPASS_Text_3
        End Get
        Set(value As String)
            Steuerelement.EPASS_Text_3 = value
        End Set
    End Property
    Public Property EPASS_Zahl_0() As Single
        Get
            EPASS_Zahl_0 = Steuerelement.EPASS_Zahl_0
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_0 = value
        End Set
    End Property
    Public Property EPASS_Zahl_1() As Single
        Get
            EPASS_Zahl_1 = Steuerelement.EPASS_Zahl_1
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_1 = value
        End Set
    End Property
    Public Property EPASS_Zahl_2() As Single
        Get
            EPASS_Zahl_2 = Steuerelement.EPASS_Zahl_2
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_2 = value
        End Set
    End Property
    Public Property EPASS_Zahl_3() As Single
        Get
            EPASS_Zahl_3 = Steuerelement.EPASS_Zahl_3
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_3 = value
        End Set
    End Property
    Public Property EPASS_Zahl_4() As Single
        Get
            EPASS_Zahl_4 = Steuerelement.EPASS_Zahl_4
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_4 = value
        End Set
    End Property
    Public Property EPASS_Zahl_5() As Single
        Get
            EPASS_Zahl_5 = Steuerelement.EPASS_Zahl_5
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_5 = value
        End Set
    End Property
    Public Property EPASS_Zahl_6() As Single
        Get
            EPASS_Zahl_6 = Steuerelement.EPASS_Zahl_6
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_6 = value
        End Set
    End Property
    Public Property EPASS_Zahl_7() As Single
        Get
            EPASS_Zahl_7 = Steuerelement.EPASS_Zahl_7
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_7 = value
        End Set
    End Property
    Public Property EPASS_Zahl_8() As Single
        Get
            EPASS_Zahl_8 = Steuerelement.EPASS_Zahl_8
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_8 = value
        End Set
    End Property
    Public Property EPASS_Zahl_9() As Single
        Get
            EPASS_Zahl_9 = Steuerelement.EPASS_Zahl_9
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_9 = value
        End Set
    End Property
    Public Property EPASS_Zahl_10() As Single
        Get
            EPASS_Zahl_10 = Steuerelement.EPASS_Zahl_10
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_10 = value
        End Set
    End Property
    Public Property EPASS_Zahl_11() As Single
        Get
            EPASS_Zahl_11 = Steuerelement.EPASS_Zahl_11
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_11 = value
        End Set
    End Property
    Public Property EPASS_Zahl_12() As Single
        Get
            EPASS_Zahl_12 = Steuerelement.EPASS_Zahl_12
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_12 = value
        End Set
    End Property
    Public Property EPASS_Zahl_13() As Single
        Get
            EPASS_Zahl_13 = Steuerelement.EPASS_Zahl_13
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_13 = value
        End Set
    End Property
    Public Property EPASS_Zahl_14() As Single
        Get
            EPASS_Zahl_14 = Steuerelement.EPASS_Zahl_14
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_14 = value
        End Set
    End Property
    Public Property EPASS_Zahl_15() As Single
        Get
            EPASS_Zahl_15 = Steuerelement.EPASS_Zahl_15
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_15 = value
        End Set
    End Property
    Public Property EPASS_Zahl_16() As Single
        Get
            EPASS_Zahl_16 = Steuerelement.EPASS_Zahl_16
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_16 = value
        End Set
    End Property
    Public Property EPASS_Zahl_17() As Single
        Get
            EPASS_Zahl_17 = Steuerelement.EPASS_Zahl_17
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_17 = value
        End Set
    End Property
    Public Property EPASS_Zahl_18() As Single
        Get
            EPASS_Zahl_18 = Steuerelement.EPASS_Zahl_18
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_18 = value
        End Set
    End Property
    Public Property EPASS_Zahl_19() As Single
        Get
            EPASS_Zahl_19 = Steuerelement.EPASS_Zahl_19
        End Get
        Set(value As Single)
            Steuerelement.EPASS_Zahl_19 = value
        End Set
    End Property
    Public Property EPASS_Check_1() As Boolean
        Get
            EPASS_Check_1 = Steuerelement.EPASS_Check_1
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_1 = value
        End Set
    End Property
    Public Property EPASS_Check_2() As Boolean
        Get
            EPASS_Check_2 = Steuerelement.EPASS_Check_2
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_2 = value
        End Set
    End Property
    Public Property EPASS_Check_3() As Boolean
        Get
            EPASS_Check_3 = Steuerelement.EPASS_Check_3
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_3 = value
        End Set
    End Property
    Public Property EPASS_Check_4() As Boolean
        Get
            EPASS_Check_4 = Steuerelement.EPASS_Check_4
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_4 = value
        End Set
    End Property
    Public Property EPASS_Check_5() As Boolean
        Get
            EPASS_Check_5 = Steuerelement.EPASS_Check_5
        End Get
        Set(value As Boolean)
            Steuerelement.EPASS_Check_5 = value
        End Set
    End Property

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Selbstzeichnung aktivieren: Das Control wird nicht vom Betriebssystem gezeichnet.
        ' AllPaintingInWmPaint:      Hintergrund(löschen) nicht zeichnen
        ' UserPaint:                 Stil vom Benutzer gezeichnet (und nicht vom Windows)
        ' ResizeRedraw:              Bei Größenänderung wird das Objekt neu gezeichnet
        ' OptimizedDoubleBuffer:     Bild immer aktualisieren
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or
                 ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)

        ' Clear runs before the first rendering so DatenPfad already points to the application
        ' directory. Since EPASS_Zahl_0 and EPASS_Zahl_1 default to 0, the first image shows both
        ' arrows at their zero positions and zeros in the result lines.
        Clear()
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Resets only DatenPfad to the application's directory; the name, numbers, texts and flags
    ''' keep whatever was set before.
    ''' </summary>
    Public Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub
    ''' <summary>
    ''' Public way to rebuild the image after properties have been changed, since the setters do not
    ''' redraw.
    ''' </summary>
    Public Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Rebuilds the full bitmap on every resize. The bitmap size does not depend on the control
    ''' size, and the Zoom mode set at the end of the rebuild scales it to fit.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Saves the image currently shown, so values set since the last Aktualisieren are not
    ''' included. With an empty or unset EPASS_Bildname it shows a message and writes nothing. Any
    ''' exception during saving is caught and ignored.
    ''' </summary>
    Public Sub Picture()
        Try
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' The target path is DatenPfad plus "\temp\" plus the name plus ".Png"; for example,
            ' name "Seite" gives "<DatenPfad>\temp\Seite.Png".
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + Steuerelement.EPASS_Bildname + ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Picture(ByVal Zusatz As Single)
        Try
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Same as Picture, but "_" and the suffix number are appended to the name: "Seite"
            ' with Zusatz 3 gives "Seite_3.Png". CStr follows the current culture, so 2.5 may
            ' appear as "2,5" in the file name.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + Steuerelement.EPASS_Bildname + "_" + CStr(Zusatz) + ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws into a fresh bitmap and only swaps it into the PictureBox at the end. If any step
    ''' throws, the catch returns before the swap, so the previous image stays visible.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Dim a As String
        Dim x, w1, w2, h1, h2 As Single
        Try
            ' Fonts
            Dim Schrift_15 As Font = New Font("Arial", 15, FontStyle.Regular)
            Dim Schrift_17 As Font = New Font("Arial", 17, FontStyle.Regular)

            ' Farben
            Dim Schriftfarbe As SolidBrush = New SolidBrush(Color.Black)
            Dim Linienfarbe As Pen = New Pen(Color.Black, 2)

            ' All coordinates below are pixels in this fixed 1653 x 2339 bitmap; the background
            ' resource is drawn at exactly this size, so positions line up with it.
            Dim bmp As New Bitmap(1653, 2339, Imaging.PixelFormat.Format32bppArgb)
            Dim g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            g.DrawImage(My.Resources.WG2009_Seite_2, 0, 0, 1653, 2339)
            ' Both logos are drawn only when this flag is set, side by side at y 120 and each
            ' scaled to 122 x 122.
            If Steuerelement.EPASS_CALNETRA Then
                g.DrawImage(My.Resources.Logo_Telberel_60x60_4c, 1282, 120, 122, 122)
                g.DrawImage(My.Resources.Logo_Calnetra_60x60_4c, 1414, 120, 122, 122)
            End If

            ' Gesamtes EPASS

            If Steuerelement.EPASS_Zahl_0 >= 0 And Steuerelement.EPASS_Zahl_0 <= 200 Then
                ' Values from 0 to 200 move the left-pointing arrow 2.3 pixels per unit from x
                ' 339. For example, 150 gives x = 345, so the arrow sits at 684 and the label is
                ' centred at 684 + 121 = 805. Negative values match no branch, so no arrow or
                ' label is drawn.
                x = 2.3 * Steuerelement.EPASS_Zahl_0
                g.DrawImage(My.Resources.Pfeil_EE_L, 339 + x, 541, 327, 124)
                ' FormatNumber rounds to one decimal and applies the current culture's digit
                ' grouping and decimal sign, so both the label text and its measured width can
                ' vary with the locale.
                a = FormatNumber(Steuerelement.EPASS_Zahl_0, 1).ToString
                w1 = 339 + x + 85 + 36
                h1 = 607
                ' Subtracting half the measured width centres the label on w1, with h1 as its top
                ' edge; every centred label below uses the same pattern.
                g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            End If
            If Steuerelement.EPASS_Zahl_0 > 200 And Steuerelement.EPASS_Zahl_0 <= 400 Then
                ' Above 200 the right-pointing image is used and the offset restarts from the
                ' range start. For example, 300 gives x = 230, so the arrow sits at 790 and the
                ' label is centred at 877. The arrow therefore jumps from 799 at exactly 200 back
                ' to about 560 just above it.
                x = 2.3 * (Steuerelement.EPASS_Zahl_0 - 200)
                g.DrawImage(My.Resources.Pfeil_EE_R, 560 + x, 541, 327, 124)
                a = FormatNumber(Steuerelement.EPASS_Zahl_0, 1).ToString
                w1 = 560 + x + 51 + 36
                h1 = 607
                g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            End If
            If Steuerelement.EPASS_Zahl_0 > 400 Then
                ' Values above 400 pin the arrow at 1020, which equals 560 + 2.3 × 200, so the
                ' position is continuous at 400 and only the label text keeps growing.
                g.DrawImage(My.Resources.Pfeil_EE_R, 1020, 541, 327, 124)
                a = FormatNumber(Steuerelement.EPASS_Zahl_0, 1).ToString
                w1 = 1020 + 51 + 36
                h1 = 607
                g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            End If


            If Steuerelement.EPASS_Zahl_1 >= 0 And Steuerelement.EPASS_Zahl_1 <= 200 Then
                ' EPASS_Zahl_1 uses the same three-range scheme, with the wider arrow images and
                ' their own offsets. For example, 100 gives x = 230, so the arrow sits at 566 and
                ' the label is centred at 566 + 123 = 689.
                x = 2.3 * Steuerelement.EPASS_Zahl_1
                g.DrawImage(My.Resources.Pfeil_PE_L, 336 + x, 785, 703, 121)
                a = FormatNumber(Steuerelement.EPASS_Zahl_1, 1).ToString
                w1 = 336 + x + 87 + 36
                h1 = 809
                g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            End If
            If Steuerelement.EPASS_Zahl_1 > 200 And Steuerelement.EPASS_Zahl_1 <= 400 Then
                x = 2.3 * (Steuerelement.EPASS_Zahl_1 - 200)
                ' The right-pointing arrow starts at 188 and its label sits 465 pixels inside it.
                ' A value of 400 gives 188 + 460 = 648, the same spot the pinned branch below
                ' uses.
                g.DrawImage(My.Resources.Pfeil_PE_R, 188 + x, 785, 703, 121)
                a = FormatNumber(Steuerelement.EPASS_Zahl_1, 1).ToString
                w1 = 188 + x + 429 + 36
                h1 = 809
                g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            End If
            If Steuerelement.EPASS_Zahl_1 > 400 Then
                g.DrawImage(My.Resources.Pfeil_PE_R, 648, 785, 703, 121)
                a = FormatNumber(Steuerelement.EPASS_Zahl_1, 1).ToString
                w1 = 648 + 429 + 36
                h1 = 809
                g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            End If

            ' Grenzwertcheck
            If Steuerelement.EPASS_Check_1 Then
                ' Each set flag draws an X from two 2-pixel diagonals in a box of about 12 x 12
                ' pixels. The first three marks share the column at x 1043 and step down roughly
                ' 42 pixels each; the last two sit at their own positions.
                w1 = 1043
                w2 = 1055
                h1 = 1012
                h2 = 1024
                g.DrawLine(Linienfarbe, w1, h1, w2, h2)
                g.DrawLine(Linienfarbe, w1, h2, w2, h1)
            End If
            If Steuerelement.EPASS_Check_2 Then
                w1 = 1043
                w2 = 1055
                h1 = 1054
                h2 = 1065
                g.DrawLine(Linienfarbe, w1, h1, w2, h2)
                g.DrawLine(Linienfarbe, w1, h2, w2, h1)
            End If
            If Steuerelement.EPASS_Check_3 Then
                w1 = 1043
                w2 = 1055
                h1 = 1095
                h2 = 1107
                g.DrawLine(Linienfarbe, w1, h1, w2, h2)
                g.DrawLine(Linienfarbe, w1, h2, w2, h1)
            End If
            If Steuerelement.EPASS_Check_4 Then
                w1 = 634
                w2 = 645
                h1 = 1137
                h2 = 1149
                g.DrawLine(Linienfarbe, w1, h1, w2, h2)
                g.DrawLine(Linienfarbe, w1, h2, w2, h1)
            End If
            If Steuerelement.EPASS_Check_5 Then
                w1 = 161
                w2 = 173
                h1 = 1635
                h2 = 1646
                g.DrawLine(Linienfarbe, w1, h1, w2, h2)
                g.DrawLine(Linienfarbe, w1, h2, w2, h1)
            End If


            ' Ergebniszeile EE
            a = FormatNumber(Steuerelement.EPASS_Zahl_1, 2).ToString
            ' These result values are always drawn. EPASS_Zahl_1 here is the same number that
            ' positions the second arrow, now shown with two decimals.
            w1 = 306
            h1 = 1000
            g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            a = FormatNumber(Steuerelement.EPASS_Zahl_2, 2).ToString
            w1 = 788
            h1 = 1000
            g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)

            ' Ergebniszeile PE
            a = FormatNumber(Steuerelement.EPASS_Zahl_3, 3).ToString
            ' The next row shows two values with three decimals, using the same column centres 306
            ' and 788.
            w1 = 306
            h1 = 1084
            g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            a = FormatNumber(Steuerelement.EPASS_Zahl_4, 3).ToString
            w1 = 788
            h1 = 1084
            g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)

            ' A row's text and its four values are drawn only if the row text is non-empty. The
            ' text is left-aligned at x 134, while the values are centred on columns 610, 847,
            ' 1084 and 1383.
            If Steuerelement.EPASS_Text_1 <> "" Then        ' Text Zeile 1
                a = Steuerelement.EPASS_Text_1
                w1 = 134
                h1 = 1344
                g.DrawString(a, Schrift_15, Schriftfarbe, w1, h1)

                ' The value field index is row + 4 + 3 × (column − 1). Row 1 uses fields 5, 8, 11
                ' and 14; row 2, column 3 uses 2 + 4 + 6 = 12.
                a = FormatNumber(Steuerelement.EPASS_Zahl_5, 2).ToString            ' Wert 1
                w1 = 610
                h1 = 1344
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)
                a = FormatNumber(Steuerelement.EPASS_Zahl_8, 2).ToString           ' Wert 2
                w1 = 847
                h1 = 1344
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)

                a = FormatNumber(Steuerelement.EPASS_Zahl_11, 2).ToString           ' Wert 3
                w1 = 1084
                h1 = 1344
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)
                a = FormatNumber(Steuerelement.EPASS_Zahl_14, 2).ToString              ' Wert 4
                w1 = 1383
                h1 = 1344
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)
            End If

            ' The second row uses the same layout about 36 pixels lower, with fields 6, 9, 12 and
            ' 15.
            If Steuerelement.EPASS_Text_2 <> "" Then      ' Text Zeile 2
                a = Steuerelement.EPASS_Text_2
                w1 = 134
                h1 = 1380
                g.DrawString(a, Schrift_15, Schriftfarbe, w1, h1)

                a = FormatNumber(Steuerelement.EPASS_Zahl_6, 2).ToString            ' Wert 1
                w1 = 610
                h1 = 1380
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)
                a = FormatNumber(Steuerelement.EPASS_Zahl_9, 2).ToString           ' Wert 2
                w1 = 847
                h1 = 1380
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)

                a = FormatNumber(Steuerelement.EPASS_Zahl_12, 2).ToString           ' Wert 3
                w1 = 1084
                h1 = 1380
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)
                a = FormatNumber(Steuerelement.EPASS_Zahl_15, 2).ToString            ' Wert 4
                w1 = 1383
                h1 = 1380
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)
            End If

            ' The third row uses the same layout at y 1417, with fields 7, 10, 13 and 16.
            If Steuerelement.EPASS_Text_3 <> "" Then    ' Text Zeile 3
                a = Steuerelement.EPASS_Text_3
                w1 = 134
                h1 = 1417
                g.DrawString(a, Schrift_15, Schriftfarbe, w1, h1)

                a = FormatNumber(Steuerelement.EPASS_Zahl_7, 2).ToString           ' Wert 1
                w1 = 610
                h1 = 1417
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)
                a = FormatNumber(Steuerelement.EPASS_Zahl_10, 2).ToString           ' Wert 2
                w1 = 847
                h1 = 1417
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)

                a = FormatNumber(Steuerelement.EPASS_Zahl_13, 2).ToString           ' Wert 3
                w1 = 1084
                h1 = 1417
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)
                a = FormatNumber(Steuerelement.EPASS_Zahl_16, 2).ToString            ' Wert 4
                w1 = 1383
                h1 = 1417
                g.DrawString(a, Schrift_15, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_15).Width * 0.5), h1)
            End If

            ' EPASS
            a = FormatNumber(Steuerelement.EPASS_Zahl_17, 1).ToString          ' EPASS
            ' The last block is always drawn: EPASS_Zahl_17 with one decimal, then EPASS_Zahl_18
            ' and EPASS_Zahl_19 with two and three decimals, both centred on x 548.
            w1 = 591
            h1 = 1746
            g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            a = FormatNumber(Steuerelement.EPASS_Zahl_18, 2).ToString          ' Wert 1
            w1 = 548
            h1 = 1837
            g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)
            a = FormatNumber(Steuerelement.EPASS_Zahl_19, 3).ToString          ' Wert 2
            w1 = 548
            h1 = 1921
            g.DrawString(a, Schrift_17, Schriftfarbe, w1 - (g.MeasureString(a, Schrift_17).Width * 0.5), h1)

            ' _______________________________________
            g.Dispose() : Schrift_15.Dispose() : Schrift_17.Dispose() : Schriftfarbe.Dispose() : Linienfarbe.Dispose()
            ' The new bitmap is assigned before the old image is disposed, so the PictureBox never
            ' holds a disposed image. The new bitmap itself stays alive because the PictureBox
            ' displays it and Picture saves it from there.
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = bmp
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom scales the large bitmap down to the control while keeping its aspect ratio.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception
        End Try
    End Sub

End Class
