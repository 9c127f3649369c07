' A user control that keeps one set of heating energy results in a private structure and draws
' them as text over a fixed background image onto a 1260 by 870 bitmap, which is shown in the
' PictureBox and can be saved as a PNG. Every public property reads or writes a field of that
' single structure value and does not redraw. The new values appear only after Aktualisieren or a
' resize calls Grafik_Aktualisieren. The constructor enables double buffering, sets the data path
' through Clear and then draws once. The two Picture overloads pass the current image to
' Bild_speichern with a file name under the temp subfolder of DatenPfad.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class Steuerelement_Heizung_4701_Waerme

    ''' <summary>
    ''' This is a field of a structure type, so the property setters can assign to its members in
    ''' place. If it were exposed through a property, the getter would return a copy and member
    ''' assignments would not compile.
    ''' </summary>
    Private Steuerelement As VarSE

    ''' <summary>
    ''' Members ending in _1, _2 and _3 form three parallel sets. Grafik_Aktualisieren draws each
    ''' set as three columns centred at x 548, 636 and 724, and draws the totals without a suffix in
    ''' a fourth column centred at x 1081.
    ''' </summary>
    Public Structure VarSE
        ' Variablen allgemein
        Public DatenPfad As String
        Public Bezeichnung As String

        ' Ergebnisse
        Public ANutz As Single

        ' Ergebnisse
        Public Q_h As Single
        ''' <summary>
        ''' Drawn twice, centred at x 636 and at x 1081, both on row y 162.
        ''' </summary>
        Public Q_h_m2 As Single

        Public q_H_TW As Single
        Public q_H_L As Single
        Public q_H_ce As Single
        Public q_H_d As Single
        Public q_H_s As Single
        Public q_H_Outg As Single

        ''' <summary>
        ''' Shares and e_H_g values are printed with three decimals, while the other numbers use two
        ''' decimals, or none for Q_h.
        ''' </summary>
        Public Anteil_H_g_1 As Single
        Public Anteil_H_g_2 As Single
        Public Anteil_H_g_3 As Single

        Public e_H_g_1 As Single
        Public e_H_g_2 As Single
        Public e_H_g_3 As Single

        ''' <summary>
        ''' The total drawn at x 1081 on the same row (y 696) as its three parts.
        ''' </summary>
        Public q_H_E As Single
        Public q_H_E_1 As Single
        Public q_H_E_2 As Single
        Public q_H_E_3 As Single


        Public q_H_fP_1 As Single
        Public q_H_fP_2 As Single
        Public q_H_fP_3 As Single

        ''' <summary>
        ''' The total drawn at x 1081 on row y 835, next to q_H_P_1 to q_H_P_3.
        ''' </summary>
        Public q_H_P As Single
        Public q_H_P_1 As Single
        Public q_H_P_2 As Single
        Public q_H_P_3 As Single

        ''' <summary>
        ''' Labels for the three columns, printed in the small 7 pt font at y 750. Nothing assigns
        ''' them in this control, so they stay Nothing until a caller sets them.
        ''' </summary>
        Public q_H_fP_Name_1 As String
        Public q_H_fP_Name_2 As String
        Public q_H_fP_Name_3 As String

    End Structure

    ' Variablen allgemein
    Public Property ANutz As Single
        Get
            Return Steuerelement.ANutz
        End Get
        Set(ByVal value As Single)
            ' Like every setter here, this only stores the value. The picture shows it after the
            ' next Aktualisieren call or resize.
            Steuerelement.ANutz = value
        End Set
    End Property

    Public Property Q_h_m2 As Single
        Get
            Return Steuerelement.Q_h_m2
        End Get
        Set(ByVal value As Single)
            Steuerelement.Q_h_m2 = value
        End Set
    End Property

    Public Property Q_h As Single
        Get
            Return Steuerelement.Q_h
        End Get
        Set(ByVal value As Single)
            Steuerelement.Q_h = value
        End Set
    End Property

    Public Property q_H_TW As Single
        Get
            Return Steuerelement.q_H_TW
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_TW = value
        End Set
    End Property

    Public Property q_H_L As Single
        Get
            Return Steuerelement.q_H_L
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_L = value
        End Set
    End Property


    Public Property q_H_ce As Single
        Get
            Return Steuerelement.q_H_ce
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_ce = value
        End Set
    End Property

    Public Property q_H_d As Single
        Get
            Return Steuerelement.q_H_d
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_d = value
        End Set
    End Property

    Public Property q_H_s As Single
        Get
            Return Steuerelement.q_H_s
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_s = value
        End Set
    End Property

    Public Property q_H_Outg As Single
        Get
            Return Steuerelement.q_H_Outg
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_Outg = value
        End Set
    End Property

    Public Property Anteil_H_g_1 As Single
        Get
            Return Steuerelement.Anteil_H_g_1
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anteil_H_g_1 = value
        End Set
    End Property

    Public Property Anteil_H_g_2 As Single
        Get
            Return Steuerelement.Anteil_H_g_2
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anteil_H_g_2 = value
        End Set
    End Property

    Public Property Anteil_H_g_3 As Single
        Get
            Return Steuerelement.Anteil_H_g_3
        End Get
        Set(ByVal value As Single)
            Steuerelement.Anteil_H_g_3 = value
        End Set
    End Property

    Public Property e_H_g_1 As Single
        Get
            Return Steuerelement.e_H_g_1
        End Get
        Set(ByVal value As Single)
            Steuerelement.e_H_g_1 = value
        End Set
    End Property

    Public Property e_H_g_2 As Single
        Get
            Return Steuerelement.e_H_g_2
        End Get
        Set(ByVal value As Single)
            Steuerelement.e_H_g_2 = value
        End Set
    End Property

    Public Property e_H_g_3 As Single
        Get
            Return Steuerelement.e_H_g_3
        End Get
        Set(ByVal value As Single)
            Steuerelement.e_H_g_3 = value
        End Set
    End Property

    Public Property q_H_E As Single
        Get
            Return Steuerelement.q_H_E
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_E = value
        End Set
    End Property

    Public Property q_H_E_1 As Single
        Get
            Return Steuerelement.q_H_E_1
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_E_1 = value
        End Set
    End Property

    Public Property q_H_E_2 As Single
        Get
            Return Steuerelement.q_H_E_2
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_E_2 = value
        End Set
    End Property

    Public Property q_H_E_3 As Single
        Get
            Return Steuerelement.q_H_E_3
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_E_3 = value
        End Set
    End Property

    Public Property q_H_fP_1 As Single
        Get
            Return Steuerelement.q_H_fP_1
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_fP_1 = value
        End Set
    End Property

    Public Property q_H_fP_2 As Single
        Get
            Return Steuerelement.q_H_fP_2
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_fP_2 = value
        End Set
    End Property

    Public Property q_H_fP_3 As Single
        Get
            Return Steuerelement.q_H_fP_3
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_fP_3 = value
        End Set
    End Property

    Public Property q_H_P As Single
        Get
            Return Steuerelement.q_H_P
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_P = value
        End Set
    End Property

    Public Property q_H_P_1 As Single
        Get
            Return Steuerelement.q_H_P_1
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_P_1 = value
        End Set
    End Property

    Public Property q_H_P_2 As Single
        Get
            Return Steuerelement.q_H_P_2
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_P_2 = value
        End Set
    End Property

    Public Property q_H_P_3 As Single
        Get
            Return Steuerelement.q_H_P_3
        End Get
        Set(ByVal value As Single)
            Steuerelement.q_H_P_3 = value
        End Set
    End Property

    Public Property q_H_fP_Name_1 As String
        Get
            Return Steuerelement.q_H_fP_Name_1
        End Get
        Set(ByVal value As String)
            Steuerelement.q_H_fP_Name_1 = value
        End Set
    End Property

    Public Property q_H_fP_Name_2 As String
        Get
            Return Steuerelement.q_H_fP_Name_2
        End Get
        Set(ByVal value As String)
            Steuerelement.q_H_fP_Name_2 = value
        End Set
    End Property

    Public Property q_H_fP_Name_3 As String
        Get
            Return Steuerelement.q_H_fP_Name_3
        End Get
        Set(ByVal value As String)
            Steuerelement.q_H_fP_Name_3 = value
        End Set
    End Property

    Public Property DatenPfad As String
        Get
            Return Steuerelement.DatenPfad
        End Get
        Set(ByVal value As String)
            Steuerelement.DatenPfad = value
        End Set
    End Property

    Public Property Bezeichnung As String
        Get
            Return Steuerelement.Bezeichnung
        End Get
        Set(ByVal value As String)
            Steuerelement.Bezeichnung = value
        End Set
    End Property


#Region "Allgemein"

    ''' <summary>
    ''' The constructor must call Clear before the first Grafik_Aktualisieren so that DatenPfad
    ''' already holds a path when Picture is used.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' DoubleBuffer aktivieren
        SetStyle(ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.ResizeRedraw Or
                 ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.UserPaint, True)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Clear()
        ' The first draw runs with every number at zero and every string except DatenPfad still
        ' Nothing.
        Grafik_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Clear only resets DatenPfad to the application's directory. Numeric results, Bezeichnung and
    ''' the column labels keep their current values.
    ''' </summary>
    Public Sub Clear()
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath
    End Sub

    ''' <summary>
    ''' This is the public way to redraw after changing properties, because the setters themselves
    ''' never trigger a redraw.
    ''' </summary>
    Public Sub Aktualisieren()
        ' Zeichnung aktualisieren
        Grafik_Aktualisieren()
    End Sub
    ''' <summary>
    ''' The bitmap always has the same fixed size, so redrawing on resize gives the same pixels.
    ''' Zoom mode then scales the bitmap to the new control size.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Grafik_Aktualisieren()
    End Sub

    Public Sub Picture()

        ' Any exception from building the path or from Bild_speichern is swallowed. The caller
        ' gets no sign of whether the file was written.
        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & "Anlage_Heizung_Waerme_4701.Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The &amp; operator turns Zusatz into text using the current culture. For example, 3 gives
    ''' "..._4701_3.Png", and 2.5 under a German culture gives "..._4701_2,5.Png".
    ''' </summary>
    Public Sub Picture(Zusatz As Single)

        Try
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad & "\temp\" & "Anlage_Heizung_Waerme_4701_" & Zusatz & ".Png", Imaging.ImageFormat.Png)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Grafik_Aktualisierung"

    ''' <summary>
    ''' This builds a new bitmap on every call, stretches the resource background across it and
    ''' overlays each value at hard-coded pixel positions that match that background. The new bitmap
    ''' then replaces the PictureBox image.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()

        ' If anything throws, the catch ends the redraw silently. The PictureBox keeps showing the
        ' previous image, because the image swap happens only at the end of the method.
        Try

            ' Styles File
            Dim Font_Titel As New Font("Arial", 18, FontStyle.Regular)
            Dim Font_Beschreibung As New Font("Arial", 14, FontStyle.Regular)
            Dim Font_Grafik_Beschreibung As New Font("Arial", 7, FontStyle.Regular)

            ' Pinsel für die Beschriftung
            Dim myBrush As New SolidBrush(Color.Black)


            ' Bitmap-Objekt Hintergrundbild erstellen  
            Dim Hintergrundbild As New Bitmap(1260, 870, Imaging.PixelFormat.Format32bppArgb)

            ' All text below is drawn through this Graphics object onto the offscreen bitmap, not
            ' onto the control surface.
            Dim DrawArea As Graphics = Graphics.FromImage(Hintergrundbild)
            With DrawArea
                .Clear(Color.White)
                .CompositingQuality = CompositingQuality.HighQuality
                .TextRenderingHint = TextRenderingHint.ClearTypeGridFit
                ' These quality settings must be set before drawing so that they apply to the
                ' background image and every string.
                .SmoothingMode = SmoothingMode.HighQuality

                'Hintergrundgrafik laden
                .DrawImage(My.Resources.Ausdruck_Hz_Waerme, 0, 0, 1260, 870)

            End With

            'Ausgabe_Facharbeit_Modell_1_Eingabewerte

            Dim AusgabeText As String

            ' Bezeichnung
            AusgabeText = "(" & Steuerelement.Bezeichnung & ")"
            ' The title is left-aligned at x 175 rather than centred. A Bezeichnung of Nothing
            ' prints as "()", because & treats Nothing as an empty string.
            DrawArea.DrawString(AusgabeText, Font_Titel, myBrush, 175, 13)

            '  q_H
            ' Ziel:	gibt den Gesamtheizenergiebedarf des Systems an
            ' q_H = (q_H_TW + q_H_L + q_H_ce) + (-q_H_d-q_H_s-q_H_Outg)


            ' Q_h_m2 
            AusgabeText = FormatNumber(Steuerelement.Q_h_m2, 2).ToString
            ' Each value is centred on a column by subtracting half its measured width from the
            ' column's x. For example, text 60 px wide on column 636 starts at x 606. FormatNumber
            ' follows the current regional settings for the decimal and group separators.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 162)

            ' Warmwasserbedarf 
            AusgabeText = FormatNumber(Steuerelement.q_H_TW, 2).ToString
            ' The rows in this upper block are spaced about 41 px apart, from y 162 down to y 407,
            ' all on the x 636 column.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 203)

            ' q_H_L 
            AusgabeText = FormatNumber(Steuerelement.q_H_L, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 244)

            ' q_H_ce 
            AusgabeText = FormatNumber(Steuerelement.q_H_ce, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 285)

            ' q_H_d 
            AusgabeText = FormatNumber(Steuerelement.q_H_d, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 326)

            ' q_H_s 
            AusgabeText = FormatNumber(Steuerelement.q_H_s, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 367)

            ' q_H_Outg 
            AusgabeText = FormatNumber(Steuerelement.q_H_Outg, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 407)

            ' Anteil_H_g_1 
            AusgabeText = FormatNumber(Steuerelement.Anteil_H_g_1, 3).ToString
            ' This is the start of the three-column block. Columns are 88 px apart (548, 636,
            ' 724), and each row draws the _1, _2 and _3 members side by side.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(548 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 570)

            ' Anteil_H_g_2 
            AusgabeText = FormatNumber(Steuerelement.Anteil_H_g_2, 3).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 570)

            ' Anteil_H_g_3 
            AusgabeText = FormatNumber(Steuerelement.Anteil_H_g_3, 3).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(724 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 570)

            ' eta_H_g_1 
            AusgabeText = FormatNumber(Steuerelement.e_H_g_1, 3).ToString
            ' The e_H_g values are drawn as a second row at y 611, directly below the shares at y
            ' 570.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(548 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 611)

            ' eta_H_g_2
            AusgabeText = FormatNumber(Steuerelement.e_H_g_2, 3).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 611)

            ' eta_H_g_3
            AusgabeText = FormatNumber(Steuerelement.e_H_g_3, 3).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(724 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 611)

            ' q_H_E_1 
            AusgabeText = FormatNumber(q_H_E_1, 2).ToString
            ' From here on, values are read through the class properties rather than the
            ' Steuerelement field. Both return the same stored value.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(548 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 696)

            ' q_H_E_2 
            AusgabeText = FormatNumber(q_H_E_2, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 696)

            ' q_H_E_3 
            AusgabeText = FormatNumber(q_H_E_3, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(724 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 696)

            ' q_H_E_ges
            AusgabeText = FormatNumber(q_H_E, 2).ToString
            ' Totals are centred on the x 1081 column, on the same y as the row of parts they sum.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(1081 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 696)

            ' q_H_fP_Name
            AusgabeText = q_H_fP_Name_1
            ' Labels use Font_Grafik_Beschreibung both for drawing and for measuring, so the
            ' centring matches the smaller text.
            DrawArea.DrawString(AusgabeText, Font_Grafik_Beschreibung, myBrush, CSng(548 - (DrawArea.MeasureString(AusgabeText, Font_Grafik_Beschreibung).Width * 0.5)), 750)

            ' q_H_fP_Name
            AusgabeText = q_H_fP_Name_2
            DrawArea.DrawString(AusgabeText, Font_Grafik_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Grafik_Beschreibung).Width * 0.5)), 750)

            ' q_H_fP_Name
            AusgabeText = q_H_fP_Name_3
            DrawArea.DrawString(AusgabeText, Font_Grafik_Beschreibung, myBrush, CSng(724 - (DrawArea.MeasureString(AusgabeText, Font_Grafik_Beschreibung).Width * 0.5)), 750)

            ' q_H_fP_1 
            AusgabeText = FormatNumber(q_H_fP_1, 2).ToString
            ' Each q_H_fP value is drawn at y 790, under its column label at y 750.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(548 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 790)

            ' q_H_fP_2 
            AusgabeText = FormatNumber(q_H_fP_2, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 790)

            ' q_H_fP_3 
            AusgabeText = FormatNumber(q_H_fP_3, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(724 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 790)

            ' q_H_P_1 
            AusgabeText = FormatNumber(q_H_P_1, 2).ToString
            ' The q_H_P row at y 835 is the lowest text on the 870 px high bitmap.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(548 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 835)

            ' q_H_P_2
            AusgabeText = FormatNumber(q_H_P_2, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(636 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 835)

            ' q_H_P_3
            AusgabeText = FormatNumber(q_H_P_3, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(724 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 835)

            ' q_H_P_ges
            AusgabeText = FormatNumber(q_H_P, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(1081 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 835)

            ' Q_h_m2 
            AusgabeText = FormatNumber(Q_h_m2, 2).ToString
            ' This is the second print of Q_h_m2, placed in the right-hand summary column on the
            ' same row as the first.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(1081 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 162)

            ' ANutz 
            AusgabeText = FormatNumber(ANutz, 2).ToString
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(1081 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 203)

            ' Q_h 
            AusgabeText = FormatNumber(Q_h, 0).ToString
            ' Zero decimals means the value is rounded. For example, 12345.6 prints as 12,346, or
            ' as 12.346 under German settings.
            DrawArea.DrawString(AusgabeText, Font_Beschreibung, myBrush, CSng(1081 - (DrawArea.MeasureString(AusgabeText, Font_Beschreibung).Width * 0.5)), 244)


            ' The Graphics object, fonts and brush are disposed once drawing is finished. The
            ' bitmap is not disposed, because it becomes the displayed image.
            DrawArea.Dispose()
            Font_Titel.Dispose()
            Font_Beschreibung.Dispose()
            Font_Grafik_Beschreibung.Dispose()
            myBrush.Dispose()

            ' Bild zuweisen
            Dim Altes_Bild As Image = PictureBox.Image
            ' The new image is assigned first and the old one disposed afterwards, so the
            ' PictureBox never holds a disposed image.
            PictureBox.Image = Hintergrundbild
            ' On the first draw the PictureBox has no image yet, so there is nothing to dispose.
            If Altes_Bild IsNot Nothing Then Altes_Bild.Dispose()

            ' Attribute zuweisen
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
