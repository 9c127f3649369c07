' Draws a 1000 by 1000 pixel bar chart that compares Wert_PE_vorh with Wert_PE_zul and
' Wert_HT_vorh with Wert_HT_zul, shows it in Grafik_Temp and can save it as a PNG. All inputs live
' in the single VarSE structure Steuerelement. The public properties only read and write its
' fields and never redraw, so callers set values and then call Aktualisieren; the constructor and
' every resize also redraw. Grafik_Aktualisieren builds a fresh bitmap, placing every text through
' DrawRotatedString by anchor point, angle and XYPosition, and then swaps the bitmap into
' Grafik_Temp. Picture writes whatever image Grafik_Temp currently holds, so it should follow a
' redraw.
Imports System
Imports System.ComponentModel
Imports System.Drawing.Imaging

Public Class Grafik_KfW_WB_4108

#Region "Globale Variablen"
    ''' <summary>
    ''' Holds every setting the chart reads; a Wert_PE_zul or Wert_HT_zul of zero or less suppresses
    ''' the matching bar and value labels.
    ''' </summary>
    Structure VarSE
        Dim DatenPfad As String
        Dim Bildname As String
        Dim Wert_PE_vorh As Single
        Dim Wert_PE_zul As Single
        Dim Wert_HT_vorh As Single
        Dim Wert_HT_zul As Single
        Dim Art As Integer
        Dim EnEV As Integer
    End Structure
    ''' <summary>
    ''' The one settings instance; numeric fields start at zero and Clear fills DatenPfad.
    ''' </summary>
    Private Steuerelement As VarSE
#End Region

    ''' <summary>
    ''' Values the designers store in Art and EnEV. The drawing does not read either of them.
    ''' </summary>
    Public Enum Arten
        Vorbemerkung = 0
        Anteilsgrafik = 1
    End Enum
    Public Enum EnEV_Werte
        Ohne = 0
    End Enum
    Public Enum EnEV_Ausgabe
        Ohne = 0
    End Enum

#Region "Eigenschaften"
    ''' <summary>
    ''' File name without extension used by both Picture overloads; Nothing or an empty name blocks
    ''' saving.
    ''' </summary>
    Public Property Bildname() As String
        Get
            Return Steuerelement.Bildname
        End Get
        Set(ByVal Wert As String)
            Steuerelement.Bildname = Wert
        End Set
    End Property
    Public Property DatenPfad() As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(ByVal Wert As String)
            Steuerelement.DatenPfad = Wert
        End Set
    End Property
    ''' <summary>
    ''' As with every property here, setting a value does not redraw; call Aktualisieren afterwards
    ''' to see it.
    ''' </summary>
    Public Property Wert_PE_vorh() As Single
        Get
            Return Steuerelement.Wert_PE_vorh
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.Wert_PE_vorh = Wert
        End Set
    End Property
    Public Property Wert_PE_zul() As Single
        Get
            Return Steuerelement.Wert_PE_zul
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.Wert_PE_zul = Wert
        End Set
    End Property
    Public Property Wert_HT_vorh() As Single
        Get
            Return Steuerelement.Wert_HT_vorh
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.Wert_HT_vorh = Wert
        End Set
    End Property
    Public Property Wert_HT_zul() As Single
        Get
            Return Steuerelement.Wert_HT_zul
        End Get
        Set(ByVal Wert As Single)
            Steuerelement.Wert_HT_zul = Wert
        End Set
    End Property
    ''' <summary>
    ''' Selects which stage labels are drawn inside the chosen EnEV group; only 0 and 1 draw labels,
    ''' and any other value leaves the stage rows empty.
    ''' </summary>
    Public Property Art() As Integer
        Get
            Return Steuerelement.Art
        End Get
        Set(ByVal Wert As Integer)
            Steuerelement.Art = Wert
        End Set
    End Property
    ''' <summary>
    ''' Selects the title and stage-label set in Grafik_Aktualisieren.
    ''' </summary>
    Public Property EnEV() As Integer
        Get
            Return Steuerelement.EnEV
        End Get
        Set(ByVal Wert As Integer)
            Steuerelement.EnEV = Wert
        End Set
    End Property
#End Region

    Sub New()
        MyBase.New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' UserPaint, AllPaintingInWmPaint and OptimizedDoubleBuffer reduce flicker; ResizeRedraw
        ' invalidates the control on every size change.
        Call Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call Clear()

        ' Clear must run first so DatenPfad is set; this first drawing shows only the grid and
        ' axis labels because both limits are still zero.
        Call Grafik_Aktualisieren()

    End Sub

    Public Sub Clear()
        ' Resets only DatenPfad to the application folder; Bildname, the values, Art and EnEV keep
        ' their contents.
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    ''' <summary>
    ''' Public entry point to redraw after properties have been changed.
    ''' </summary>
    Sub Aktualisieren()
        Call Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' The bitmap is always 1000 by 1000 pixels, so a resize rebuilds the same image at the same
    ''' size.
    ''' </summary>
    Private Sub Bild_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Call Grafik_Aktualisieren()
    End Sub


    Sub Picture()
        Try
            ' In Visual Basic, Nothing compares equal to "", so an unset name also shows the
            ' message and nothing is written.
            If Steuerelement.Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Saves to the temp subfolder of DatenPfad, e.g. DatenPfad D and Bildname Chart give
            ' D\temp\Chart.Png; any exception while saving is caught and dropped.
            Bild_speichern(Grafik_Temp.Image, Steuerelement.DatenPfad & "\temp\" & Steuerelement.Bildname & ".Png", ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    Sub Picture(ByVal Zusatz As Single)
        Try
            If Steuerelement.Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If
            ' Zusatz becomes text under the current culture, so Bildname Chart with Zusatz 2 gives
            ' Chart_2.Png, while 1.5 gives Chart_1.5.Png or Chart_1,5.Png depending on the decimal
            ' separator.
            Bild_speichern(Grafik_Temp.Image, Steuerelement.DatenPfad & "\temp\" & Steuerelement.Bildname & "_" & Zusatz & ".Png", ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

#Region "Eigene Funktionen"
    ''' <summary>
    ''' Rebuilds the whole chart on a new bitmap on each call, drawing in layers: bands, grid lines,
    ''' titles and labels, bars, then frame lines on top. An exception before the final swap leaves
    ''' the previous image in Grafik_Temp.
    ''' </summary>
    Sub Grafik_Aktualisieren()

        Try

            Dim Font_Stufe As New Font("Arial", 15, FontStyle.Regular)
            Dim Font_Titel As New Font("Arial", 25, FontStyle.Regular)
            Dim Font_Beschriftung As New Font("Arial", 12, FontStyle.Regular)
            Dim Font_Klein As New Font("Arial", 10, FontStyle.Regular)

            Dim S2 As New SolidBrush(Color.WhiteSmoke)
            Dim S3 As New SolidBrush(Color.LightGray)
            Dim S5 As New SolidBrush(Color.FromArgb(220, Color.Yellow))
            Dim S6 As New SolidBrush(Color.FromArgb(220, Color.Magenta))

            Dim BP1 As Pen = New Pen(Color.Black, 2)
            Dim BP2 As Pen = New Pen(Color.Gray, 2)
            Dim BP3 As Pen = New Pen(Color.Black, 3)

            ' Every coordinate below is a fixed pixel position on this bitmap; the plot frame
            ' spans x 100 to 900 and y 100 to 900.
            Dim Bild As New Bitmap(1000, 1000, PixelFormat.Format32bppArgb)
            Dim grfx As Graphics = Graphics.FromImage(Bild)

            grfx.Clear(Color.White)
            grfx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            grfx.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            grfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' Bands alternate two shades; each 120 pixel band equals 15 percentage points on both
            ' axes, which is 8 pixels per point. The bottom band runs from the line at 740 to the
            ' frame bottom at 900, and the top band runs from 140 up to 100.
            grfx.FillRectangle(S2, 100, 740, 800, 160)
            grfx.FillRectangle(S3, 100, 620, 800, 120)
            grfx.FillRectangle(S2, 100, 500, 800, 120)
            grfx.FillRectangle(S3, 100, 380, 800, 120)
            grfx.FillRectangle(S2, 100, 260, 800, 120)
            grfx.FillRectangle(S3, 100, 140, 800, 120)
            grfx.FillRectangle(S2, 100, 100, 800, 40)

            ' Grid lines mark the band borders and reach 5 pixels past the frame on each side as
            ' ticks.
            grfx.DrawLine(BP2, 95, 140, 905, 140)
            grfx.DrawLine(BP2, 95, 260, 905, 260)
            grfx.DrawLine(BP2, 95, 380, 905, 380)
            grfx.DrawLine(BP2, 95, 500, 905, 500)
            grfx.DrawLine(BP2, 95, 620, 905, 620)
            grfx.DrawLine(BP2, 95, 740, 905, 740)

            ' Stage labels sit 15 pixels below a grid line, e.g. y 755 falls in the band under the
            ' line at 740. EnEV 1, and any value not listed in a Case, draws no title and no stage
            ' labels.
            Select Case Steuerelement.EnEV
                Case 10, 12, 14
                    Call DrawRotatedString("Bundesförderung für effiziente Gebäude (BEG)", grfx, Font_Titel, Brushes.Black, 500, 50, 0, XYPosition.CenterMiddle)
                    Select Case Steuerelement.Art
                        Case 0
                            Call DrawRotatedString("EG 40 (KFN)", grfx, Font_Stufe, Brushes.Black, 500, 755, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("EG 55 (KNN)", grfx, Font_Stufe, Brushes.Black, 500, 635, 0, XYPosition.CenterMiddle)
                        Case 1
                            Call DrawRotatedString("EG 40", grfx, Font_Stufe, Brushes.Black, 500, 755, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("EG 55", grfx, Font_Stufe, Brushes.Black, 500, 635, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("EG 70", grfx, Font_Stufe, Brushes.Black, 500, 515, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("EG 85", grfx, Font_Stufe, Brushes.Black, 500, 395, 0, XYPosition.CenterMiddle)
                    End Select

                ' EnEV 8 always draws EG 40 and EG 55; Art 1 adds three more stages up to EG 100,
                ' and Art 0 adds none.
                Case 8
                    Call DrawRotatedString("Bundesförderung für effiziente Gebäude (BEG)", grfx, Font_Titel, Brushes.Black, 500, 50, 0, XYPosition.CenterMiddle)
                    Call DrawRotatedString("EG 40", grfx, Font_Stufe, Brushes.Black, 500, 755, 0, XYPosition.CenterMiddle)
                    Call DrawRotatedString("EG 55", grfx, Font_Stufe, Brushes.Black, 500, 635, 0, XYPosition.CenterMiddle)
                    Select Case Steuerelement.Art
                        Case 0
                        Case 1
                            Call DrawRotatedString("EG 70", grfx, Font_Stufe, Brushes.Black, 500, 515, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("EG 85", grfx, Font_Stufe, Brushes.Black, 500, 395, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("EG 100", grfx, Font_Stufe, Brushes.Black, 500, 275, 0, XYPosition.CenterMiddle)
                    End Select

                ' For 3, 6 and 7, KfW 55 is the only shared stage; unlike 0, 2, 4 and 5, no KfW 70
                ' label is drawn.
                Case 3, 6, 7
                    Call DrawRotatedString("Förderprogramm Effizienzhaus", grfx, Font_Titel, Brushes.Black, 500, 50, 0, XYPosition.CenterMiddle)
                    Call DrawRotatedString("KfW 55", grfx, Font_Stufe, Brushes.Black, 500, 635, 0, XYPosition.CenterMiddle)
                    Select Case Steuerelement.Art
                        Case 0
                            Call DrawRotatedString("KfW 40", grfx, Font_Stufe, Brushes.Black, 500, 755, 0, XYPosition.CenterMiddle)
                        Case 1
                            Call DrawRotatedString("KfW 85", grfx, Font_Stufe, Brushes.Black, 500, 395, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("KfW 100", grfx, Font_Stufe, Brushes.Black, 500, 275, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("KfW 115", grfx, Font_Stufe, Brushes.Black, 500, 155, 0, XYPosition.CenterMiddle)
                    End Select

                Case 0, 2, 4, 5
                    Call DrawRotatedString("Förderprogramm Effizienzhaus", grfx, Font_Titel, Brushes.Black, 500, 50, 0, XYPosition.CenterMiddle)
                    Call DrawRotatedString("KfW 55", grfx, Font_Stufe, Brushes.Black, 500, 635, 0, XYPosition.CenterMiddle)
                    Call DrawRotatedString("KfW 70", grfx, Font_Stufe, Brushes.Black, 500, 515, 0, XYPosition.CenterMiddle)
                    Select Case Steuerelement.Art
                        Case 0
                            Call DrawRotatedString("KfW 40", grfx, Font_Stufe, Brushes.Black, 500, 755, 0, XYPosition.CenterMiddle)
                        Case 1
                            Call DrawRotatedString("KfW 85", grfx, Font_Stufe, Brushes.Black, 500, 395, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("KfW 100", grfx, Font_Stufe, Brushes.Black, 500, 275, 0, XYPosition.CenterMiddle)
                            Call DrawRotatedString("KfW 115", grfx, Font_Stufe, Brushes.Black, 500, 155, 0, XYPosition.CenterMiddle)
                    End Select

                Case 1
            End Select

            ' Angle 270 turns these axis titles to read bottom to top, centred at y 500 in the
            ' left and right margins.
            Call DrawRotatedString("Primärenergiebedarf", grfx, Font_Titel, Brushes.Black, 25, 500, 270, XYPosition.CenterMiddle)
            Call DrawRotatedString("Transmissionswärmeverlust", grfx, Font_Titel, Brushes.Black, 975, 500, 270, XYPosition.CenterMiddle)

            Call DrawRotatedString("Primärenergiebedarf", grfx, Font_Beschriftung, Brushes.Black, 300, 925, 0, XYPosition.CenterMiddle)
            Call DrawRotatedString("Transmissionswärmeverlust", grfx, Font_Beschriftung, Brushes.Black, 700, 925, 0, XYPosition.CenterMiddle)

            ' CenterRight puts each label's right end at x 90, 10 pixels left of the frame,
            ' centred on its grid line; the left axis runs from 40 % at y 740 to 115 % at y 140.
            Call DrawRotatedString("40 %", grfx, Font_Beschriftung, Brushes.Black, 90, 740, 0, XYPosition.CenterRight)
            Call DrawRotatedString("55 %", grfx, Font_Beschriftung, Brushes.Black, 90, 620, 0, XYPosition.CenterRight)
            Call DrawRotatedString("70 %", grfx, Font_Beschriftung, Brushes.Black, 90, 500, 0, XYPosition.CenterRight)
            Call DrawRotatedString("85 %", grfx, Font_Beschriftung, Brushes.Black, 90, 380, 0, XYPosition.CenterRight)
            Call DrawRotatedString("100 %", grfx, Font_Beschriftung, Brushes.Black, 90, 260, 0, XYPosition.CenterRight)
            Call DrawRotatedString("115 %", grfx, Font_Beschriftung, Brushes.Black, 90, 140, 0, XYPosition.CenterRight)

            If Steuerelement.Wert_PE_zul > 0 Then
                ' Each grid line gets Wert_PE_zul times its percentage with two decimals, anchored
                ' by the lower right corner at x 150 so it sits just above the line; e.g.
                ' Wert_PE_zul 100 gives 40.00 at y 740 and 115.00 at y 140.
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_PE_zul * 0.4, 2), grfx, Font_Klein, Brushes.Black, 150, 740, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_PE_zul * 0.55, 2), grfx, Font_Klein, Brushes.Black, 150, 620, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_PE_zul * 0.7, 2), grfx, Font_Klein, Brushes.Black, 150, 500, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_PE_zul * 0.85, 2), grfx, Font_Klein, Brushes.Black, 150, 380, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_PE_zul * 1, 2), grfx, Font_Klein, Brushes.Black, 150, 260, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_PE_zul * 1.15, 2), grfx, Font_Klein, Brushes.Black, 150, 140, 0, XYPosition.LowerRight)
            End If

            ' The right axis is shifted one band against the left: the same y positions carry 55 %
            ' to 130 %, which is why the second bar uses 380 as its base instead of 260.
            Call DrawRotatedString("55 %", grfx, Font_Beschriftung, Brushes.Black, 950, 740, 0, XYPosition.CenterRight)
            Call DrawRotatedString("70 %", grfx, Font_Beschriftung, Brushes.Black, 950, 620, 0, XYPosition.CenterRight)
            Call DrawRotatedString("85 %", grfx, Font_Beschriftung, Brushes.Black, 950, 500, 0, XYPosition.CenterRight)
            Call DrawRotatedString("100 %", grfx, Font_Beschriftung, Brushes.Black, 950, 380, 0, XYPosition.CenterRight)
            Call DrawRotatedString("115 %", grfx, Font_Beschriftung, Brushes.Black, 950, 260, 0, XYPosition.CenterRight)
            Call DrawRotatedString("130 %", grfx, Font_Beschriftung, Brushes.Black, 950, 140, 0, XYPosition.CenterRight)
            If Steuerelement.Wert_HT_zul > 0 Then
                ' Three decimals here, anchored at x 890 just inside the right frame edge.
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_HT_zul * 0.55, 3), grfx, Font_Klein, Brushes.Black, 890, 740, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_HT_zul * 0.7, 3), grfx, Font_Klein, Brushes.Black, 890, 620, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_HT_zul * 0.85, 3), grfx, Font_Klein, Brushes.Black, 890, 500, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_HT_zul * 1.0, 3), grfx, Font_Klein, Brushes.Black, 890, 380, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_HT_zul * 1.15, 3), grfx, Font_Klein, Brushes.Black, 890, 260, 0, XYPosition.LowerRight)
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_HT_zul * 1.3, 3), grfx, Font_Klein, Brushes.Black, 890, 140, 0, XYPosition.LowerRight)
            End If

            If Steuerelement.Wert_PE_zul > 0 Then
                Dim P1 As Single
                ' Ratio as a percentage, e.g. Wert_PE_vorh 60 and Wert_PE_zul 100 give P1 = 60.
                P1 = Steuerelement.Wert_PE_vorh / Steuerelement.Wert_PE_zul * 100
                ' Maps P1 at 8 pixels per point with 100 % on the line at y 260: P1 60 gives 260 +
                ' 40 × 8 = 580, and P1 40 lands on the 740 line. The bar reaches down to 900, its
                ' height is zero at P1 20, and above 120 its top passes the frame top at 100.
                Dim Pos_Bal As Single = 260 + (100 - P1) * 8
                Dim Lang_Bal As Single = 900 - Pos_Bal

                grfx.FillRectangle(S5, 200, Pos_Bal, 200, Lang_Bal)
                grfx.DrawRectangle(BP3, 200, Pos_Bal, 200, Lang_Bal)

                ' Value and percentage are written 12 and 30 pixels below the bar's top edge, so
                ' they sit inside the bar.
                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_PE_vorh, 2) & " kWh/m²a", grfx, Font_Beschriftung, Brushes.Black, 300, Pos_Bal + 12, 0, XYPosition.CenterMiddle)
                Call DrawRotatedString(FormatNumber(P1, 2) & " %", grfx, Font_Beschriftung, Brushes.Black, 300, Pos_Bal + 30, 0, XYPosition.CenterMiddle)
            End If

            If Steuerelement.Wert_HT_zul > 0 Then
                Dim P1 As Single
                P1 = Steuerelement.Wert_HT_vorh / Steuerelement.Wert_HT_zul * 100
                ' Same mapping with 100 % at y 380 to match the right axis: Wert_HT_vorh 0.3 and
                ' Wert_HT_zul 0.4 give P1 75 and Pos_Bal 380 + 25 × 8 = 580; the height is zero at
                ' P1 35.
                Dim Pos_Bal As Single = 380 + (100 - P1) * 8
                Dim Lang_Bal As Single = 900 - Pos_Bal

                grfx.FillRectangle(S6, 600, Pos_Bal, 200, Lang_Bal)
                grfx.DrawRectangle(BP3, 600, Pos_Bal, 200, Lang_Bal)

                Call DrawRotatedString(FormatNumber(Steuerelement.Wert_HT_vorh, 3) & " W/(m²K)", grfx, Font_Beschriftung, Brushes.Black, 700, Pos_Bal + 12, 0, XYPosition.CenterMiddle)
                Call DrawRotatedString(FormatNumber(P1, 2) & " %", grfx, Font_Beschriftung, Brushes.Black, 700, Pos_Bal + 30, 0, XYPosition.CenterMiddle)

            End If

            ' The frame is drawn after the bars so its edges cover the bar outlines; the bottom
            ' line again extends 5 pixels past each side.
            grfx.DrawLine(BP1, 100, 100, 100, 900)
            grfx.DrawLine(BP1, 900, 100, 900, 900)

            grfx.DrawLine(BP2, 100, 100, 900, 100)
            grfx.DrawLine(BP1, 95, 900, 905, 900)

            ' Drawing resources are released here, but Bild is kept because it becomes the
            ' control's image.
            grfx.Dispose()
            Font_Stufe.Dispose() : Font_Titel.Dispose() : Font_Beschriftung.Dispose() : Font_Klein.Dispose()
            S2.Dispose() : S3.Dispose() : S5.Dispose() : S6.Dispose()
            BP1.Dispose() : BP2.Dispose() : BP3.Dispose()

            ' The old image is disposed only after Grafik_Temp holds the new one, so the control
            ' never points at a disposed bitmap.
            Dim Bild_Alt As Image = Grafik_Temp.Image
            Grafik_Temp.Image = Bild
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Anchor choice for DrawRotatedString: the first word sets vertical placement relative to the
    ''' point, the second sets horizontal placement.
    ''' </summary>
    Public Enum XYPosition
        UpperLeft
        UpperMiddle
        UpperRight
        CenterLeft
        CenterMiddle
        CenterRight
        LowerLeft
        LowerMiddle
        LowerRight
    End Enum
    ''' <summary>
    ''' Draws s with its anchor at (x, y) in bitmap coordinates, rotated by angle degrees around
    ''' that point. It translates and rotates the transform, draws at the origin, then restores the
    ''' transform that was there before.
    ''' </summary>
    Private Sub DrawRotatedString(ByVal s As String, ByVal gr As Graphics, ByVal fnt As Font, ByVal br As Brush, ByVal x As Single, ByVal y As Single, ByVal angle As Single, ByVal pos As XYPosition)
        Dim strFmt As StringFormat = StringFormat.GenericTypographic
        Dim mt As System.Drawing.Drawing2D.Matrix = gr.Transform

        ' Upper values keep the default Near, so the text hangs below the point; Center centres it
        ' on the point and Far places it above.
        Select Case pos
            Case XYPosition.CenterLeft, XYPosition.CenterMiddle, XYPosition.CenterRight
                strFmt.LineAlignment = StringAlignment.Center
            Case XYPosition.LowerLeft, XYPosition.LowerMiddle, XYPosition.LowerRight
                strFmt.LineAlignment = StringAlignment.Far
        End Select
        ' Left values keep Near, so the text starts at the point; Far ends it there and Center
        ' centres it. With a rotation these directions turn with the text.
        Select Case pos
            Case XYPosition.UpperRight, XYPosition.CenterRight, XYPosition.LowerRight
                strFmt.Alignment = StringAlignment.Far
            Case XYPosition.UpperMiddle, XYPosition.CenterMiddle, XYPosition.LowerMiddle
                strFmt.Alignment = StringAlignment.Center
        End Select

        ' Resetting first keeps x and y from being offset by any transform set earlier on gr.
        gr.ResetTransform()
        gr.TranslateTransform(x, y)
        gr.RotateTransform(angle)

        gr.DrawString(s, fnt, br, 0.0F, 0.0F, strFmt)

        ' Puts back the saved transform so later drawing on gr is unaffected.
        gr.Transform = mt
        mt.Dispose()
        strFmt.Dispose()
    End Sub
#End Region

End Class
