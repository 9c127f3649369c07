' Draws a schematic of a hot-water system as a 700×450 bitmap from numeric selector values and
' shows it in a PictureBox. Callers set the public properties, which only write into the private
' VarSE structure, and then call Aktualisieren. The control also redraws itself when it is
' constructed and on every resize. Grafik_Aktualisieren picks one image resource per tile by
' matching the selector values in Select Case blocks, then swaps the finished bitmap into the
' PictureBox. The current picture can be saved under DatenPfad through the Picture overloads or
' copied to the clipboard from a menu.
Imports System.Drawing.Drawing2D

Public Class Steuerelement_Warmwasser_4701_Grafik

    ''' <summary>
    ''' Held as a value-type field, so the property setters change its members in place. Until Clear
    ''' sets DatenPfad, every member has its default of zero, False or Nothing.
    ''' </summary>
    Private Steuerelement As VarSE

    Public Structure VarSE 'Kopfdaten
        Dim DatenPfad As String

        Dim Aktiv As Boolean

        ''' <summary>
        ''' These Single selectors are matched against whole numbers by Select Case, so a fractional
        ''' value such as 1.5 matches none of the exact cases and leaves its tile undrawn.
        ''' </summary>
        Dim Verteilung_Berechnung As Single
        Dim Verteilung_Zirkulation As Single
        Dim Verteilung_System As Single

        Dim Speicherung_vorhanden As Boolean
        Dim Speicherung_Berechnung As Single

        Dim Erzeuger_Berechnung As Single
        Dim Erzeuger_1 As Single
        Dim Erzeuger_2 As Single
        Dim Erzeuger_3 As Single
    End Structure


    ''' <summary>
    ''' The setters only store the value; nothing is repainted until Aktualisieren is called or the
    ''' control is resized.
    ''' </summary>
    Public Property Aktiv() As Boolean
        Get
            Return Steuerelement.Aktiv
        End Get
        Set(value As Boolean)
            Steuerelement.Aktiv = value
        End Set
    End Property

    Public Property Verteilung_Berechnung() As Single
        Get
            Return Steuerelement.Verteilung_Berechnung
        End Get
        Set(value As Single)
            Steuerelement.Verteilung_Berechnung = value
        End Set
    End Property

    Public Property Verteilung_System() As Single
        Get
            Return Steuerelement.Verteilung_System
        End Get
        Set(value As Single)
            Steuerelement.Verteilung_System = value
        End Set
    End Property

    Public Property Verteilung_Zirkulation() As Single
        Get
            Return Steuerelement.Verteilung_Zirkulation
        End Get
        Set(value As Single)
            Steuerelement.Verteilung_Zirkulation = value
        End Set
    End Property

    Public Property Speicherung_Berechnung() As Single
        Get
            Return Steuerelement.Speicherung_Berechnung
        End Get
        Set(value As Single)
            Steuerelement.Speicherung_Berechnung = value
        End Set
    End Property

    Public Property Speicherung_vorhanden() As Boolean
        Get
            Return Steuerelement.Speicherung_vorhanden
        End Get
        Set(value As Boolean)
            Steuerelement.Speicherung_vorhanden = value
        End Set
    End Property

    Public Property Erzeuger_Berechnung() As Single
        Get
            Return Steuerelement.Erzeuger_Berechnung
        End Get
        Set(value As Single)
            Steuerelement.Erzeuger_Berechnung = value
        End Set
    End Property

    Public Property Erzeuger_3() As Single
        Get
            Return Steuerelement.Erzeuger_3
        End Get
        Set(value As Single)
            Steuerelement.Erzeuger_3 = value
        End Set
    End Property

    Public Property Erzeuger_1() As Single
        Get
            Return Steuerelement.Erzeuger_1
        End Get
        Set(value As Single)
            Steuerelement.Erzeuger_1 = value
        End Set
    End Property

    Public Property Erzeuger_2() As Single
        Get
            Return Steuerelement.Erzeuger_2
        End Get
        Set(value As Single)
            Steuerelement.Erzeuger_2 = value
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
        InitializeComponent()
        ' UserPaint with OptimizedDoubleBuffer and AllPaintingInWmPaint reduces flicker, and
        ' ResizeRedraw invalidates the control on each size change.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)

        ' Clear runs before the first drawing so that DatenPfad has a value. Aktiv is still False
        ' here, so the first image is plain white.
        Clear()
        Grafik_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Resets only the data path to the application folder; all selector values and Aktiv keep
    ''' their current values.
    ''' </summary>
    Public Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    Public Sub Aktualisieren()
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Rebuilds the bitmap at its fixed 700×450 size, and the PictureBox Zoom mode scales it to the
    ''' new size.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Targets the temp subfolder of DatenPfad with a fixed file name, so every call uses the same
    ''' name; any exception from the save is swallowed.
    ''' </summary>
    Public Sub Picture()
        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Warmwasser_Grafik_4701.Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Zusatz is appended using the current culture's number format, so 3 gives "_4701_3.Png",
    ''' while 2.5 gives "_4701_2,5.Png" under a culture that uses a decimal comma.
    ''' </summary>
    Public Sub Picture(ByVal Zusatz As Single)
        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Warmwasser_Grafik_4701_" & Zusatz & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Menu_Zwischenablage_Click(sender As Object, e As EventArgs) Handles Menu_Zwischenablage.Click
        ' The clipboard is emptied first so that only the current diagram remains on it.
        Clipboard.Clear()
        Clipboard.SetImage(PictureBox.Image)
    End Sub


    ''' <summary>
    ''' Draws every tile onto a fresh bitmap and then swaps it in. If an exception occurs before the
    ''' swap, the previous image stays shown.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()
        Try
            ' The tiles are 150 px wide at x 50, 200, 350 and 500. The first three are 150 high at
            ' y 50, and the column at x 500 stacks three 100-high tiles at y 50, 150 and 250.
            Dim Bitmap As New Bitmap(700, 450, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim zeichen As Graphics = System.Drawing.Graphics.FromImage(Bitmap)

            zeichen.Clear(Color.White)
            zeichen.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            zeichen.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            zeichen.SmoothingMode = SmoothingMode.HighQuality

            ' When Aktiv is False, only the white background is shown.
            If Steuerelement.Aktiv = True Then
                zeichen.DrawImage(My.Resources.TW_Uegergabe_0, 50, 50, 150, 150)

                ' Values 0 to 2 choose the image through Verteilung_Zirkulation and 3 draws
                ' TW_Verteilung_3; any other value leaves this tile blank.
                Select Case Steuerelement.Verteilung_Berechnung
                    Case 0, 1, 2
                        Select Case Steuerelement.Verteilung_Zirkulation
                            Case 0
                                ' When Verteilung_Zirkulation is 0, a Verteilung_System of 0 picks
                                ' TW_Verteilung_2, and any other value shows the same image as
                                ' Verteilung_Zirkulation 1.
                                If Steuerelement.Verteilung_System = 0 Then
                                    zeichen.DrawImage(My.Resources.TW_Verteilung_2, 200, 50, 150, 150)
                                Else
                                    zeichen.DrawImage(My.Resources.TW_Verteilung_1, 200, 50, 150, 150)
                                End If
                            Case 1
                                zeichen.DrawImage(My.Resources.TW_Verteilung_1, 200, 50, 150, 150)
                        End Select

                    Case 3
                        zeichen.DrawImage(My.Resources.TW_Verteilung_3, 200, 50, 150, 150)
                End Select

                ' Reads through the property, which returns the same structure field. When it is
                ' False, Speicherung_Berechnung is ignored and TW_Speicherung_1 is drawn.
                If Speicherung_vorhanden = True Then
                    Select Case Steuerelement.Speicherung_Berechnung
                        Case 0, 1, 2
                            zeichen.DrawImage(My.Resources.TW_Speicherung_2, 350, 50, 150, 150)
                        Case 3
                            zeichen.DrawImage(My.Resources.TW_Speicherung_3, 350, 50, 150, 150)
                    End Select
                Else
                    zeichen.DrawImage(My.Resources.TW_Speicherung_1, 350, 50, 150, 150)
                End If

                ' For values 0 to 2, each of the three slots in the right column is drawn from its
                ' own selector. For 3, all three slots get their _0 images whatever Erzeuger_1 to
                ' Erzeuger_3 hold.
                Select Case Steuerelement.Erzeuger_Berechnung
                    Case 0, 1, 2

                        ' Erzeuger_3 fills the top slot and Erzeuger_2 the middle one; only the
                        ' values 0 and 1 draw anything in these slots.
                        Select Case Steuerelement.Erzeuger_3
                            Case 0
                                zeichen.DrawImage(My.Resources.TW_Erzeuger3_0, 500, 50, 150, 100)
                            Case 1
                                zeichen.DrawImage(My.Resources.TW_Erzeuger3_1, 500, 50, 150, 100)
                        End Select

                        Select Case Steuerelement.Erzeuger_2
                            Case 0
                                zeichen.DrawImage(My.Resources.TW_Erzeuger2_0, 500, 150, 150, 100)
                            Case 1
                                zeichen.DrawImage(My.Resources.TW_Erzeuger2_1, 500, 150, 150, 100)
                        End Select

                        ' Erzeuger_1 fills the bottom slot and maps many codes onto shared images.
                        ' The clauses are tried top to bottom and the first match wins, so 70
                        ' falls in 68 To 73 and draws TW_Erzeuger1_3. The value 0 draws
                        ' TW_Erzeuger1_1, not TW_Erzeuger1_0.
                        Select Case Steuerelement.Erzeuger_1
                            Case 0
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_1, 500, 250, 150, 100)
                            Case 1, 3, 25
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_2, 500, 250, 150, 100)
                            ' Range clauses compare the Single directly, so a fractional value
                            ' such as 70.5 also matches 68 To 73.
                            Case 2, 18, 4, 26, 68 To 73
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_3, 500, 250, 150, 100)
                            Case 6, 80, 81
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_4, 500, 250, 150, 100)
                            Case 7, 82, 83
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_5, 500, 250, 150, 100)
                            Case 8, 84, 85
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_6, 500, 250, 150, 100)
                            Case 9
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_7, 500, 250, 150, 100)
                            Case 10, 11, 12, 13
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_8, 500, 250, 150, 100)
                            Case 14
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_9, 500, 250, 150, 100)
                            Case 5, 78
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_10, 500, 250, 150, 100)
                            Case 15
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_11, 500, 250, 150, 100)
                            Case 16, 17, 98, 99
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_12, 500, 250, 150, 100)
                            Case 19, 90
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_13, 500, 250, 150, 100)
                            Case 22, 23, 24
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_14, 500, 250, 150, 100)
                            Case 30, 31, 32
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_15, 500, 250, 150, 100)
                            Case 33, 34, 35
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_16, 500, 250, 150, 100)
                            Case 36, 37, 38, 51, 52
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_17, 500, 250, 150, 100)
                            Case 39 To 50, 56 To 67
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_18, 500, 250, 150, 100)
                            Case 53 To 55
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_19, 500, 250, 150, 100)
                            ' Unlisted codes such as 20, 21 or 100, and fractional values outside
                            ' the ranges, end here and show TW_Erzeuger1_0. This is the same image
                            ' the bottom slot gets when Erzeuger_Berechnung is 3.
                            Case Else
                                zeichen.DrawImage(My.Resources.TW_Erzeuger1_0, 500, 250, 150, 100)
                        End Select

                    Case 3
                        zeichen.DrawImage(My.Resources.TW_Erzeuger3_0, 500, 50, 150, 100)
                        zeichen.DrawImage(My.Resources.TW_Erzeuger2_0, 500, 150, 150, 100)
                        zeichen.DrawImage(My.Resources.TW_Erzeuger1_0, 500, 250, 150, 100)

                End Select

            End If

            ' The Graphics is disposed before the bitmap is handed over. The old image is captured
            ' first and disposed only after the PictureBox points at the new one, so the
            ' PictureBox never paints a disposed image.
            zeichen.Dispose()
            Dim Altes_Bild As Image = PictureBox.Image
            PictureBox.Image = Bitmap
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom
            If Altes_Bild IsNot Nothing Then Altes_Bild.Dispose()

        Catch ex As Exception

        End Try
    End Sub


End Class
