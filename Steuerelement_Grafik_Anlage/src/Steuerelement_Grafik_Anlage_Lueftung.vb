Public Class Steuerelement_Grafik_Anlage_Lueftung
    ''' <summary>
    ''' Holds every display setting. The public properties read and write these fields directly.
    ''' </summary>
    Public Structure VarSE                                 'Variablen Strucktur
        Dim DatenPfad As String                            'Datenpfad zur ermittlung der Grafiken etc.
        Dim Anlagennummer As Single                              'Anlagennummer
        ''' <summary>
        ''' The type is stored as Single and compared with whole-number literals, so only the exact
        ''' values 1, 2 or 3 select a drawing.
        ''' </summary>
        Dim RLT_Anlagentyp As Single                                   'Typ der Anlage (1 = Abluftanlage, 2 = Zuluftanlage, 3 = Zu- Abluftanlage mit WRG)
        Dim Feuchteanforderung As Single                     'Feuchteanforderung (1 = Eine Feuchteanforderung vorhanden, 0 = keine Feuchteanforderung vorhanden
        Dim Befeuchter_Typ As Single                                'Welcher Befeuchter ?  1 = Dampfbefeuchter, 2 = Adiabatbefeuchter, 3 = Sprühbefeuchter
        Dim WRG_Typ As Single                                  'Welche WRG ?  1 = Rotationswärmerückgewinnung, 2 = Kreislaufverbund
        Dim Waermerueckgewinnung_vorhanden As Boolean    'Wärmerückgewinnung Vorhanden
        Dim Heizregister_vorhanden As Boolean                'Heizregister vorhanden
        Dim Kuehlregister_vorhanden As Boolean       'Kühlregister vorhanden 
        Dim Befeuchter_vorhanden As Boolean          'Befeuchter vorhanden
        Dim Zuluftventilator_vorhanden As Boolean    'Zuluftventilator vorhanden
        Dim Abluftventilator_vorhanden As Boolean    'Abluftventilator vorhanden
    End Structure

    Private Steuerelement As Steuerelement_Grafik_Anlage_Lueftung.VarSE

#Region "Properties"


    Public Property DatenPfad As String                 'Datenpfad zur ermittlung der Grafiken etc.
        Get
            DatenPfad = Steuerelement.DatenPfad
        End Get
        Set(ByVal value As String)
            Steuerelement.DatenPfad = value
        End Set
    End Property

    Public Property Anlagennummer As Single                    'Anlagennummer
        Get
            Anlagennummer = Steuerelement.Anlagennummer
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anlagennummer = value
        End Set
    End Property

    Public Property RLT_Anlagentyp As Single                          'Typ der Anlage (1 = Abluftanlage, 2 = Zuluftanlage, 3 = Zu- Abluftanlage mit WRG)
        Get
            RLT_Anlagentyp = Steuerelement.RLT_Anlagentyp
        End Get
        Set(ByVal value As Single)
            Steuerelement.RLT_Anlagentyp = value
        End Set
    End Property

    Public Property Feuchteanforderung As Single          'Feuchteanforderung (1 = Eine Feuchteanforderung vorhanden, 0 = keine Feuchteanforderung vorhanden
        Get
            Feuchteanforderung = Steuerelement.Feuchteanforderung
        End Get
        Set(ByVal value As Single)
            Steuerelement.Feuchteanforderung = value
        End Set
    End Property

    Public Property Befeuchter_Typ As Single                     'Welcher Befeuchter ?  1 = Dampfbefeuchter, 2 = Adiabatbefeuchter, 3 = Sprühbefeuchter
        Get
            Befeuchter_Typ = Steuerelement.Befeuchter_Typ
        End Get
        Set(ByVal value As Single)
            Steuerelement.Befeuchter_Typ = value
        End Set
    End Property

    Public Property WRG_Typ As Single                       'Welche WRG ?  1 = Rotationswärmerückgewinnung, 2 = Kreislaufverbund
        Get
            WRG_Typ = Steuerelement.WRG_Typ
        End Get
        Set(ByVal value As Single)
            Steuerelement.WRG_Typ = value
        End Set
    End Property
    Public Property Waermerueckgewinnung_vorhanden As Boolean       'Wärmerückgewinnung vorhanden
        Get
            Waermerueckgewinnung_vorhanden = Steuerelement.Waermerueckgewinnung_vorhanden
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.Waermerueckgewinnung_vorhanden = value
        End Set
    End Property


    Public Property Heizregister_vorhanden As Boolean              'Heizregister vorhanden
        Get
            Heizregister_vorhanden = Steuerelement.Heizregister_vorhanden
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.Heizregister_vorhanden = value
        End Set
    End Property

    Public Property Kuehlregister_vorhanden As Boolean       'Kühlregister vorhanden 
        Get
            Kuehlregister_vorhanden = Steuerelement.Kuehlregister_vorhanden
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.Kuehlregister_vorhanden = value
        End Set
    End Property

    Public Property Befeuchter_vorhanden As Boolean         'Befeuchter vorhanden
        Get
            Befeuchter_vorhanden = Steuerelement.Befeuchter_vorhanden
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.Befeuchter_vorhanden = value
        End Set
    End Property

    Public Property Zuluftventilator_vorhanden As Boolean   'Zuluftventilator vorhanden
        Get
            Zuluftventilator_vorhanden = Steuerelement.Zuluftventilator_vorhanden
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.Zuluftventilator_vorhanden = value
        End Set
    End Property

    Public Property Abluftventilator_vorhanden As Boolean   'Abluftventilator vorhanden
        Get
            Abluftventilator_vorhanden = Steuerelement.Abluftventilator_vorhanden
        End Get
        Set(ByVal value As Boolean)
            Steuerelement.Abluftventilator_vorhanden = value
        End Set
    End Property

#End Region

    Public Sub New()
        InitializeComponent()                                                                                       ' Initialisierung
        ' Double buffering and painting only in WM_PAINT reduce flicker while the control is
        ' resized.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        ' Sets the data path before the first drawing. At this point the unit type is still 0, so
        ' the first picture contains only the label.
        Me.Clear()
        Me.Grafik_Aktualisieren()
    End Sub

    Public Sub Clear()
        ' Only the data path is reset here. All other settings keep their current values.
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    ''' <summary>
    ''' The property setters only store values and never redraw, so call this after changing
    ''' properties to make the picture match them.
    ''' </summary>
    Public Sub Aktualisieren()
        Me.Grafik_Aktualisieren()
    End Sub
    ''' <summary>
    ''' Redraws on every resize because the bitmap has a fixed size and would otherwise no longer
    ''' fit the picture box.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize  'Prozedur unter Me.Resize wenn Grafik skaliert wird.
        Me.Grafik_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Writes to the temp subfolder of the data path and replaces any existing file of that name.
    ''' Any error is caught, so the caller gets no signal whether the file was written.
    ''' </summary>
    Public Sub Picture()                                                      'Picture Objekt als Grafik (Png) speichern 
        Try
            Bild_speichern(Me.PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Lueftung.Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The number is appended through CStr, which uses the current culture. For example, 3 gives
    ''' Anlage_Lueftung_3.Png, and 1.5 in a German culture gives Anlage_Lueftung_1,5.Png.
    ''' </summary>
    Public Sub Picture(ByVal Zusatz As Single)                                                      'Picture Objekt als Grafik (Png) speichern 
        Try
            Bild_speichern(Me.PictureBox.Image, Steuerelement.DatenPfad & "\temp\Anlage_Lueftung_" & CStr(Zusatz) & ".Png", System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Grafik_Aktualisieren()
        Try
            Dim Beschriftung_Anlagennummer As New Font("Arial", 10, FontStyle.Regular)
            Dim Zeichenfläche_links As Single
            ' A new bitmap sized to the current picture box is built on every redraw, so the image
            ' always matches the control size after a resize.
            Dim oImage As New Bitmap(Me.PictureBox.Width, Me.PictureBox.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)  'Grafik wird in Bitmap-Object gespeichert
            Dim oGraphic As Graphics = Graphics.FromImage(oImage)                             'Grafikobjekt von Bitmap-Object erstellen
            oGraphic.Clear(Color.White)
            oGraphic.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality           'Darstellungs Qualität
            oGraphic.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            oGraphic.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
            ' Centres the fixed 600-pixel-wide schematic horizontally. For example, a width of 800
            ' gives (800 - 600) / 2 = 100, so the drawing spans x = 100 to 700. Every x position
            ' below adds this offset.
            Zeichenfläche_links = (Me.PictureBox.Width - 600) / 2
            ' Only 1, 2 and 3 draw a unit. Any other value, including the default 0, leaves only
            ' the white background and the unit number label.
            Select Case Me.RLT_Anlagentyp                                                            'Anlagentyp erzeugt Grafik.
                Case 1
                    oGraphic.DrawImage(My.Resources.Abluftanlage, (0 + Zeichenfläche_links), 0, 600, 200)                   'Grafik Abluftanlage wird auf Graphic-Area übertragen.

                Case 2
                    oGraphic.DrawImage(My.Resources.Zuluftanlage, (0 + Zeichenfläche_links), 0, 600, 200)                   'Grafik Zuluftanlage wird auf Graphic-Area übertragen.
                ' Sections are placed left to right on a 200-pixel-high strip: A/B 0–23, C 23–213,
                ' D 213–261, E 261–309, F 309–368, G 368–418, H/I 418–484. Images drawn later
                ' cover earlier ones, so the sections land on top of the full-size J image.
                Case 3 'Zu_und_Abluftanlage_mit_WRG
                    oGraphic.DrawImage(My.Resources.A, (0 + Zeichenfläche_links), 0, 23, 100)                               'Grafik Umgebungsluft A wird auf Graphic-Area übertragen.
                    oGraphic.DrawImage(My.Resources.B, (0 + Zeichenfläche_links), 100, 23, 100)                             'Grafik Fluftrichtung B wird auf Graphic-Area übertragen.
                    oGraphic.DrawImage(My.Resources.J, (0 + Zeichenfläche_links), 0, 600, 200)
                    If Not Me.Waermerueckgewinnung_vorhanden Then                                                           'Wärmerückgewinnungstyp
                        oGraphic.DrawImage(My.Resources.C_1, (23 + Zeichenfläche_links), 0, 190, 200)                       'Grafik C ohne WRG wird auf Graphic-Area übertragen.
                    Else
                        ' If heat recovery is present and the type is neither 1 nor 2, no C image
                        ' is drawn.
                        Select Case Me.WRG_Typ
                            Case 1
                                oGraphic.DrawImage(My.Resources.C_2, (23 + Zeichenfläche_links), 0, 190, 200)               'Grafik C Plattenwärmetauscher  wird auf Graphic-Area übertragen.

                            Case 2
                                oGraphic.DrawImage(My.Resources.C_3, (23 + Zeichenfläche_links), 0, 190, 200)               'Grafik C Rotations-Wärmetauscher  wird auf Graphic-Area übertragen.

                        End Select
                    End If
                    If Not Me.Heizregister_vorhanden Then                                                                   'Heizregister oder Kühlregister vorhanden ?
                        oGraphic.DrawImage(My.Resources.D_1, (213 + Zeichenfläche_links), 0, 48, 200)                       'Grafik D ohne Heizregister wird auf Graphic-Area übertragen.

                    Else
                        oGraphic.DrawImage(My.Resources.D_2, (213 + Zeichenfläche_links), 0, 48, 200)                       'Grafik D mit Heizregister wird auf Graphic-Area übertragen.

                    End If
                    If Not Me.Kuehlregister_vorhanden Then                                                                  'Kühlregister vorhanden ?
                        oGraphic.DrawImage(My.Resources.E_1, (261 + Zeichenfläche_links), 0, 48, 200)                       'Grafik E ohne Kühlregister wird auf Graphic-Area übertragen.

                    Else
                        oGraphic.DrawImage(My.Resources.E_2, (261 + Zeichenfläche_links), 0, 48, 200)                       'Grafik E mit Kühlregister wird auf Graphic-Area übertragen.

                    End If
                    If Not Me.Befeuchter_vorhanden Then                                                                     'Befeuchter vorhanden ?
                        oGraphic.DrawImage(My.Resources.F_1, (309 + Zeichenfläche_links), 0, 59, 200)                       'Grafik F Luftfilter wird auf Graphic-Area übertragen.
                        oGraphic.DrawImage(My.Resources.G_1, (368 + Zeichenfläche_links), 0, 50, 200)                       'Grafik G Ventilator ohne Befeuchter wird auf Graphic-Area übertragen.
                    Else
                        ' Types 1 and 2 share the same F and G images. Any other type draws no F
                        ' or G image, even though a humidifier is present.
                        Select Case Me.Befeuchter_Typ
                            Case 1, 2                                                                   'Befeuchtungstyp
                                oGraphic.DrawImage(My.Resources.F_2, (309 + Zeichenfläche_links), 0, 59, 200)                     'Grafik F Luftfilter wird auf Graphic-Area übertragen.
                                oGraphic.DrawImage(My.Resources.G_2, (368 + Zeichenfläche_links), 0, 50, 200)
                            Case 3
                                oGraphic.DrawImage(My.Resources.F_3, (309 + Zeichenfläche_links), 0, 59, 200)                     'Grafik F Luftfilter wird auf Graphic-Area übertragen.
                                oGraphic.DrawImage(My.Resources.G_2, (368 + Zeichenfläche_links), 0, 50, 200)                                                                   'Grafik G Ventilator mit Befeuchter wird auf Graphic-Area übertragen.
                        End Select
                    End If
                    ' The supply fan takes the lower half (y 100–200) of the column at x 418. The
                    ' exhaust fan below takes the upper half of the same column.
                    If Not Me.Zuluftventilator_vorhanden Then                                                               'Zuluftventilator vorhanden ?
                        oGraphic.DrawImage(My.Resources.H_1, (418 + Zeichenfläche_links), 100, 66, 100)

                    Else
                        oGraphic.DrawImage(My.Resources.H_2, (418 + Zeichenfläche_links), 100, 66, 100)

                    End If
                    If Not Me.Abluftventilator_vorhanden Then                                                               'Abluftventilator vorhanden ?
                        oGraphic.DrawImage(My.Resources.I_1, (418 + Zeichenfläche_links), 0, 66, 100)                       'Grafik I Abluftventilator ohne Ventilator wird auf Graphic-Area übertragen.
                    Else
                        oGraphic.DrawImage(My.Resources.I_2, (418 + Zeichenfläche_links), 0, 66, 100)                       'Grafik I Abluftventilator mit Ventilator wird auf Graphic-Area übertragen.

                    End If
            End Select
            ' Unit number 0, which is also the value before one is set, is shown in red with the
            ' invalid-number text instead of a number. Both labels start at x 215 plus the offset,
            ' and y 10.
            If Steuerelement.Anlagennummer = 0 Then
                oGraphic.DrawString(My.Settings.Beschriftung_ungueltige_Anlagennummer, Beschriftung_Anlagennummer, Brushes.Red, 215 + Zeichenfläche_links, 10)  'Beschriftet die Grafik mit Anlagennummer
            Else
                oGraphic.DrawString(My.Settings.Beschriftung_Anlagennummer & ": " & Steuerelement.Anlagennummer.ToString, Beschriftung_Anlagennummer, Brushes.Black, 215 + Zeichenfläche_links, 10)  'Beschriftet die Grafik mit Anlagennummer
            End If

            ' The bitmap is assigned only after all drawing is done, so the picture box never
            ' shows a half-drawn schematic.
            oGraphic.Dispose()
            Beschriftung_Anlagennummer.Dispose()
            Dim oAltesImage As Image = Me.PictureBox.Image
            Me.PictureBox.Image = oImage            'Grafik wird in Picture-Objekt dargstellt.
            If oAltesImage IsNot Nothing Then oAltesImage.Dispose()

        Catch ex As Exception
        End Try
    End Sub

End Class
