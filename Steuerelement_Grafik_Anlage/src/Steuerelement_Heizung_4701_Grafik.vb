''' <summary>
''' A Windows Forms user control that builds a 700×450 heating-system schematic from embedded bitmap
''' resources and shows it in its PictureBox. The tiles run left to right as transfer, distribution
''' and storage, with three generator tiles stacked on the right. Callers set the numeric selector
''' properties, which are all held in the single VarSE field, and then call Aktualisieren to redraw;
''' the constructor and every resize also redraw. The finished bitmap is what Picture saves as PNG
''' below DatenPfad and what the Menu_Zwischenablage handler copies to the clipboard. While Aktiv is
''' False only a blank white image is produced.
''' </summary>
Public Class Steuerelement_Heizung_4701_Grafik

#Region "Steuerelement Variablen"

    ''' <summary>
    ''' Holds every setting the drawing reads. Because Steuerelement is a field and not a property,
    ''' the property setters can assign members of this structure in place.
    ''' </summary>
    Public Structure VarSE
        Public Aktiv As Boolean
        Public DatenPfad As String

        ''' <summary>
        ''' The selectors are Single but are matched against whole-number Case values, so a
        ''' fractional value such as 1.5 matches no Case and leaves its tile empty.
        ''' </summary>
        Public Uebergabe_Berechnung As Single
        Public Uebergabe_System As Single
        Public Uebergabe_Regelung As Single

        Public Verteilung_Berechnung As Single
        Public Verteilung_Versorgung As Single
        Public Verteilung_Systemtemperatur As Single

        ''' <summary>
        ''' When this is False the storage tile ignores Speicherung_Berechnung and always shows the
        ''' no-storage image.
        ''' </summary>
        Public Speicherung_vorhanden As Boolean
        Public Speicherung_Berechnung As Single

        Public Erzeuger_Berechnung As Single
        Public Erzeuger_1 As Single
        Public Erzeuger_2 As Single
        Public Erzeuger_3 As Single

    End Structure
    ''' <summary>
    ''' Starts with all numbers at 0, both flags False and DatenPfad Nothing until the constructor
    ''' calls Clear.
    ''' </summary>
    Dim Steuerelement As VarSE
#End Region

#Region "Steuerelement_Eigenschaften"

    ''' <summary>
    ''' None of these setters redraws, so after changing values call Aktualisieren, or wait for a
    ''' resize, to see the new image.
    ''' </summary>
    Property Aktiv As Boolean
        Get
            Return Steuerelement.Aktiv
        End Get
        Set(value As Boolean)
            Steuerelement.Aktiv = value
        End Set
    End Property

    Property Uebergabe_Berechnung As Single
        Get
            Return Steuerelement.Uebergabe_Berechnung
        End Get
        Set(value As Single)
            Steuerelement.Uebergabe_Berechnung = value
        End Set
    End Property

    Property Uebergabe_System As Single
        Get
            Return Steuerelement.Uebergabe_System
        End Get
        Set(value As Single)
            Steuerelement.Uebergabe_System = value
        End Set
    End Property


    Property Uebergabe_Regelung As Single
        Get
            Return Steuerelement.Uebergabe_Regelung
        End Get
        Set(value As Single)
            Steuerelement.Uebergabe_Regelung = value
        End Set
    End Property


    Property Verteilung_Berechnung As Single
        Get
            Return Steuerelement.Verteilung_Berechnung
        End Get
        Set(value As Single)
            Steuerelement.Verteilung_Berechnung = value
        End Set
    End Property

    Property Verteilung_Versorgung As Single
        Get
            Return Steuerelement.Verteilung_Versorgung
        End Get
        Set(value As Single)
            Steuerelement.Verteilung_Versorgung = value
        End Set
    End Property

    Property Verteilung_Systemtemperatur As Single
        Get
            Return Steuerelement.Verteilung_Systemtemperatur
        End Get
        Set(value As Single)
            Steuerelement.Verteilung_Systemtemperatur = value
        End Set
    End Property

    Property Speicherung_vorhanden As Boolean
        Get
            Return Steuerelement.Speicherung_vorhanden
        End Get
        Set(value As Boolean)
            Steuerelement.Speicherung_vorhanden = value
        End Set
    End Property

    Property Speicherung_Berechnung As Single
        Get
            Return Steuerelement.Speicherung_Berechnung
        End Get
        Set(value As Single)
            Steuerelement.Speicherung_Berechnung = value
        End Set
    End Property

    Property Erzeuger_Berechnung As Single
        Get
            Return Steuerelement.Erzeuger_Berechnung
        End Get
        Set(value As Single)
            Steuerelement.Erzeuger_Berechnung = value
        End Set
    End Property

    Property Erzeuger_3 As Single
        Get
            Return Steuerelement.Erzeuger_3
        End Get
        Set(value As Single)
            Steuerelement.Erzeuger_3 = value
        End Set
    End Property

    Property Erzeuger_1 As Single
        Get
            Return Steuerelement.Erzeuger_1
        End Get
        Set(value As Single)
            Steuerelement.Erzeuger_1 = value
        End Set
    End Property

    Property Erzeuger_2 As Single
        Get
            Return Steuerelement.Erzeuger_2
        End Get
        Set(value As Single)
            Steuerelement.Erzeuger_2 = value
        End Set
    End Property

    ''' <summary>
    ''' Picture builds its file path by plain string concatenation of this value, "\temp\" and a
    ''' fixed file name.
    ''' </summary>
    Property DatenPfad As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(value As String)
            Steuerelement.DatenPfad = value
        End Set
    End Property

#End Region

#Region "User control Initialisierung"

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' UserPaint, AllPaintingInWmPaint and OptimizedDoubleBuffer together give double-buffered
        ' painting without flicker, and ResizeRedraw invalidates the control whenever its size
        ' changes.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Clear()

        ' The first draw happens while Aktiv is still False, so the PictureBox starts out holding
        ' a plain white bitmap rather than Nothing.
        Grafik_Aktualisieren()

    End Sub

#End Region

#Region "User control clear Funktion"

    Public Sub Clear()

        ' Clear resets only the path, to the folder of the running application; all selector
        ' values keep their current contents.
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath 'Dieses Verzeichnis

    End Sub

#End Region

#Region "User control aktualisieren Funktion"

    ''' <summary>
    ''' The public way to rebuild the image after the properties have been changed.
    ''' </summary>
    Public Sub Aktualisieren()

        Grafik_Aktualisieren()

    End Sub

#End Region

#Region "User control Resize Funktion"

    ''' <summary>
    ''' The bitmap is always 700×450 whatever the control size; redrawing on resize only refreshes
    ''' it, while the Zoom mode does the scaling.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        Grafik_Aktualisieren()

    End Sub

#End Region

#Region "User control Picturefunktion"
    'PNG aus Picturebox speichern ohne Parameter
    Public Sub Picture()

        Try
            ' Any exception from saving is swallowed, so the caller gets no signal when the file
            ' could not be written.
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + "Anlage_Heizung_Grafik_4701.Png", Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try

    End Sub

    'PNG aus Picturebox speichern mit Zusatz als Parameter
    Public Sub Picture(Zusatz As Single)

        Try
            ' CStr formats Zusatz with the current culture, so under a German culture 2.5 gives
            ' the file name "Anlage_Heizung_Grafik_4701_2,5.Png".
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + "Anlage_Heizung_Grafik_4701_" + CStr(Zusatz) + ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Controls Funktionen"

    Private Sub Menu_Zwischenablage_Click(sender As Object, e As EventArgs) Handles Menu_Zwischenablage.Click

        ' Clears the clipboard first so only the bitmap is left on it, then places the image the
        ' control is currently showing.
        Clipboard.Clear()
        Clipboard.SetImage(PictureBox.Image)

    End Sub

#End Region

#Region "Grafik Ausgabe"
    ''' <summary>
    ''' Each call renders into a new bitmap and only swaps it in at the end. If any step throws, the
    ''' Catch leaves the PictureBox showing its previous image.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()

        Try

            '32 Bit für Transparenz
            Dim Hintergrundbild As New Bitmap(700, 450, Imaging.PixelFormat.Format32bppArgb)
            ' The Graphics object is disposed only on the success path further down; an exception
            ' skips that call.
            Dim Zeichenbereich As Graphics = Graphics.FromImage(Hintergrundbild)

            ' A white fill is needed because a new 32-bit ARGB bitmap starts fully transparent.
            Zeichenbereich.Clear(Color.White)
            Zeichenbereich.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            Zeichenbereich.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            Zeichenbereich.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' Tile layout: transfer, distribution and storage are 150×150 at x 50, 200 and 350,
            ' all at y 50. The generators are 150×100 at x 500 and y 50, 150 and 250.
            If Steuerelement.Aktiv = True Then

                ' Values 0 to 2 choose a detailed image from the system and regulation values, 3
                ' gives one fixed image, and any other value draws nothing here.
                Select Case Uebergabe_Berechnung

                    Case 0, 1, 2

                        ' Each system accepts only its own range of regulation values: 0 takes
                        ' 0–3, 1 takes 4–7 and 2 takes 8–9. For example, system 1 with regulation
                        ' 2 matches nothing and the tile stays empty.
                        Select Case Uebergabe_System

                            Case 0

                                Select Case Uebergabe_Regelung

                                    Case 0
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_0, 50, 50, 150, 150)
                                    Case 1
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_1, 50, 50, 150, 150)
                                    Case 2
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_2, 50, 50, 150, 150)
                                    Case 3
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_3, 50, 50, 150, 150)
                                End Select

                            Case 1

                                Select Case Uebergabe_Regelung

                                    Case 4
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_4, 50, 50, 150, 150)
                                    Case 5
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_5, 50, 50, 150, 150)
                                    Case 6
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_6, 50, 50, 150, 150)
                                    Case 7
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_7, 50, 50, 150, 150)
                                End Select

                            Case 2

                                Select Case Uebergabe_Regelung

                                    ' Regulation values 8 and 9 both draw the same resource,
                                    ' Hz_Uegergabe_8.
                                    Case 8
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_8, 50, 50, 150, 150)
                                    Case 9
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_8, 50, 50, 150, 150)
                                End Select

                            ' System 3 and every other system value ignore the regulation value
                            ' and share Hz_Uegergabe_9.
                            Case 3

                                Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_9, 50, 50, 150, 150)

                            Case Else

                                Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_9, 50, 50, 150, 150)

                        End Select

                    Case 3

                        Zeichenbereich.DrawImage(My.Resources.Hz_Uegergabe_10, 50, 50, 150, 150)

                End Select

                ' Same scheme as the transfer tile: 0 to 2 go by supply and temperature, 3 gives
                ' Hz_Verteilung_6, and other values draw nothing.
                Select Case Verteilung_Berechnung

                    Case 0, 1, 2

                        Select Case Verteilung_Versorgung

                            Case 0

                                ' The resource number is the temperature value plus one, so
                                ' temperature 2 draws Hz_Verteilung_3. Values above 3 leave the
                                ' tile empty.
                                Select Case Verteilung_Systemtemperatur

                                    Case 0
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Verteilung_1, 200, 50, 150, 150)
                                    Case 1
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Verteilung_2, 200, 50, 150, 150)
                                    Case 2
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Verteilung_3, 200, 50, 150, 150)
                                    Case 3
                                        Zeichenbereich.DrawImage(My.Resources.Hz_Verteilung_4, 200, 50, 150, 150)
                                End Select

                            ' Supply 1 ignores the temperature value; any supply value other than
                            ' 0 or 1 draws nothing.
                            Case 1

                                Zeichenbereich.DrawImage(My.Resources.Hz_Verteilung_5, 200, 50, 150, 150)

                        End Select


                    Case 3

                        Zeichenbereich.DrawImage(My.Resources.Hz_Verteilung_6, 200, 50, 150, 150)

                End Select

                If Speicherung_vorhanden = True Then

                    ' Values 0 to 2 share one image, 3 has its own, and any other value leaves the
                    ' storage tile empty even though storage is present.
                    Select Case Speicherung_Berechnung

                        Case 0, 1, 2
                            Zeichenbereich.DrawImage(My.Resources.Hz_Speicherung_2, 350, 50, 150, 150)
                        Case 3
                            Zeichenbereich.DrawImage(My.Resources.Hz_Speicherung_3, 350, 50, 150, 150)

                    End Select

                Else

                    Zeichenbereich.DrawImage(My.Resources.Hz_Speicherung_1, 350, 50, 150, 150)

                End If

                ' For calculation values 0 to 2 each of the three generator slots is chosen from
                ' its own value. Calculation 3 draws fixed default images, and any other value
                ' draws no generator at all.
                Select Case Erzeuger_Berechnung

                    Case 0, 1, 2

                        ' Only 0 and 1 are known here; any other value leaves the top generator
                        ' slot empty.
                        Select Case Erzeuger_3

                            Case 0
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger3_1, 500, 50, 150, 100)
                            Case 1
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger3_2, 500, 50, 150, 100)

                        End Select

                        ' Generator codes are grouped into images _1 to _19, and unlisted codes
                        ' fall to Case Else and _0. For example, 68 lies in 67 To 72 and draws
                        ' Hz_Erzeuger2_3, while 25 matches nothing and draws Hz_Erzeuger2_0. The
                        ' ranges also accept fractions, so 45.5 matches 39 To 50, whereas 1.5
                        ' matches no single value and draws _0.
                        Select Case Erzeuger_2

                            Case 0
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_1, 500, 150, 150, 100)
                            Case 1, 15, 16
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_2, 500, 150, 150, 100)
                            Case 2, 3, 4, 17, 18, 19, 67 To 72
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_3, 500, 150, 150, 100)
                            Case 5, 6, 80, 81
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_4, 500, 150, 150, 100)
                            Case 7, 8, 82, 83
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_5, 500, 150, 150, 100)
                            Case 9, 10, 84, 85
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_6, 500, 150, 150, 100)
                            Case 11, 12
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_7, 500, 150, 150, 100)
                            Case 13, 97
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_8, 500, 150, 150, 100)
                            Case 14, 95, 96
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_9, 500, 150, 150, 100)
                            Case 20, 90
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_10, 500, 150, 150, 100)
                            Case 24, 26, 27, 28
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_11, 500, 150, 150, 100)
                            Case 30, 31, 110
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_12, 500, 150, 150, 100)
                            Case 33, 34, 111
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_13, 500, 150, 150, 100)
                            Case 36, 37, 51, 112
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_14, 500, 150, 150, 100)
                            Case 39 To 50, 55 To 66
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_15, 500, 150, 150, 100)
                            Case 53
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_16, 500, 150, 150, 100)
                            Case 99, 100, 101, 102
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_17, 500, 150, 150, 100)
                            Case 103, 104, 106
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_18, 500, 150, 150, 100)
                            Case 105
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_19, 500, 150, 150, 100)
                            Case Else
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_0, 500, 150, 150, 100)

                        End Select

                        ' Uses the same code groups as the Erzeuger_2 block, so a change to one
                        ' list has to be made in both to keep the two slots consistent.
                        Select Case Erzeuger_1

                            Case 0
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_1, 500, 250, 150, 100)
                            Case 1, 15, 16
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_2, 500, 250, 150, 100)
                            Case 2, 3, 4, 17, 18, 19, 67 To 72
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_3, 500, 250, 150, 100)
                            Case 5, 6, 80, 81
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_4, 500, 250, 150, 100)
                            Case 7, 8, 82, 83
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_5, 500, 250, 150, 100)
                            Case 9, 10, 84, 85
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_6, 500, 250, 150, 100)
                            Case 11, 12
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_7, 500, 250, 150, 100)
                            Case 13, 97
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_8, 500, 250, 150, 100)
                            Case 14, 95, 96
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_9, 500, 250, 150, 100)
                            Case 20, 90
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_10, 500, 250, 150, 100)
                            Case 24, 26, 27, 28
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_11, 500, 250, 150, 100)
                            Case 30, 31, 110
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_12, 500, 250, 150, 100)
                            Case 33, 34, 111
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_13, 500, 250, 150, 100)
                            Case 36, 37, 51, 112
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_14, 500, 250, 150, 100)
                            Case 39 To 50, 55 To 66
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_15, 500, 250, 150, 100)
                            Case 53
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_16, 500, 250, 150, 100)
                            Case 99, 100, 101, 102
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_17, 500, 250, 150, 100)
                            Case 103, 104, 106
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_18, 500, 250, 150, 100)
                            Case 105
                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_19, 500, 250, 150, 100)
                            Case Else

                                Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_0, 500, 250, 150, 100)

                        End Select

                    ' Draws the same images as Erzeuger_3 = 0 combined with the Case Else defaults
                    ' of the two lower slots, without reading any generator value.
                    Case 3

                        Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger3_1, 500, 50, 150, 100)
                        Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger2_0, 500, 150, 150, 100)
                        Zeichenbereich.DrawImage(My.Resources.Hz_Erzeuger1_0, 500, 250, 150, 100)

                End Select

            End If

            Zeichenbereich.Dispose()
            ' The old image is kept and disposed only after the new one has been assigned, so the
            ' PictureBox never holds a disposed image.
            Dim Altes_Bild As Image = PictureBox.Image
            PictureBox.Image = Hintergrundbild
            If Altes_Bild IsNot Nothing Then Altes_Bild.Dispose()
            ' Zoom scales the fixed 700×450 bitmap to the control size and keeps its aspect ratio.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception

        End Try


    End Sub
#End Region

End Class
