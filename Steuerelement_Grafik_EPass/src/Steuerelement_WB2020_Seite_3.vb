Public Class Steuerelement_WB2020_Seite_3

    ' Steuerelement zur Aufbereitung des Calnetra R-WB 2020
    ' Seite 3
    ' Punkt 3 Gebäudedaten
    ' Punkt 7 Errichtungsklasse
    ' Punkt 12 Art der wesentlichen Fenster und Glasbausteine
    ' min. Version Frameworl 4.8

    ' Steuerelement-Name          VisualBasic80R_500_WB2020_Seite_3
    ' Steuerelement-Befehle       (Global)    EPASS_Steuerelement_WB2020_Seite_3

    ' Änderung 08.08.2022
    ' Neu: EPASS_CALNETRA
    ' Ausgabe der CALNETRA-Schriftzüge 

    ' Verwendung in Verbindung mit den Anwendungspaketen:
    ' Nicht-Wohngebäude-Formular für Anwendersoftware auf Basis des Software-Standards DIN V 4108-6:2020-03 / E DIN V 18599:2021-03 ab V1.2 vom 16.03.2021
    ' Anlage Wohnen (V1.2) zum Nicht-Wohngebäude-Formular für Anwendersoftware
    ' Anlage Nicht-Wohnen_NWG (V1.2) zum Nicht-Wohngebäude-Formular für Anwendersoftware
    ' Nicht-Wohngebäude-Formular für Anwendersoftware auf Basis des Software-Standards DIN V 18599:2011-12
    ' Anlage Nutzung (V5.0) zum Nicht-Wohngebäude-Formular für Anwendersoftware
    ' Anwendungspaket EPASS V 5.0 
    ' Version 31.01.2022

    ' GRAFIK
    Structure VarSE
        Dim DatenPfad As String                                                 ' Speicherort Module
        Dim EPASS_Bildname As String                                            ' Name des Bildes
        Dim EPASS_CALNETRA As Boolean                                              ' True wenn es sich um ein gültiges Calnetra-Produkt handelt und Ausgabe der Schriftzüge !

    End Structure
    Dim Steuerelement As VarSE


    ' Steuerlement Öffentlich (Global)

    Public Property EPASS_Bildname() As String
        Get
            EPASS_Bildname = Steuerelement.EPASS_Bildname
        End Get
        Set(ByVal value As String)
            Steuerelement.EPASS_Bildname = value
        End Set
    End Property
    Public Property EPASS_CALNETRA() As Boolean
        Get
            EPASS_CALNETRA = Steuerelement.EPASS_CALNETRA
        End Get
        Set(ByVal Wert As Boolean)
            Steuerelement.EPASS_CALNETRA = Wert
        End Set
    End Property
    Public Property DatenPfad() As String
        Get
            DatenPfad = Steuerelement.DatenPfad
        End Get
        Set(ByVal Wert As String)
            Steuerelement.DatenPfad = Wert
        End Set
    End Property
    Public Sub New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Painting is double-buffered and redrawn on every resize, so the zoomed page does not
        ' flicker while the control is resized.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Clear()                                                                ' Variable Steuerelement ermitteln

        ' Draws once at construction, so the page shows before any caller asks for it.
        Grafik_Aktualisieren()

    End Sub
    Public Sub Clear()

        ' Only the data path is reset. Files from the first two Picture overloads therefore go to
        ' the application folder's temp subfolder.
        Steuerelement.DatenPfad = My.Application.Info.DirectoryPath

    End Sub
    Public Sub Aktualisieren()

        ' Grafik Aktualisieren
        Grafik_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Every resize rebuilds the whole page bitmap, not just the scaling.
    ''' </summary>
    Private Sub Bild_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        ' Grafik Aktualisieren
        Grafik_Aktualisieren()

    End Sub
    Public Sub Picture()

        ' Speichern
        Try

            ' Parameter abfragen
            If Steuerelement.EPASS_Bildname = "" Then
                ' Only an empty name is rejected. Any exception from Save is caught and ignored,
                ' so the caller gets no sign of a failed write.
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If

            ' Ausgabe
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + Steuerelement.EPASS_Bildname + ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch excp As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The suffix goes through CStr, which uses the current culture. With name "S3" and Zusatz 2.5
    ''' under German settings, the file is DatenPfad\temp\S3_2,5.Png.
    ''' </summary>
    Public Sub Picture(Zusatz As Single)

        ' Speichern
        Try

            ' Parameter abfragen
            If Steuerelement.EPASS_Bildname = "" Then
                MsgBox("Bitte einen Dateinamen definieren.")
                Exit Sub
            End If

            ' Ausgabe
            Bild_speichern(PictureBox.Image, Steuerelement.DatenPfad + "\temp\" + Steuerelement.EPASS_Bildname + "_" + CStr(Zusatz) + ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch excp As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Pfad is joined without a separator, so it must end with one. For example, "C:\out\", "S3"
    ''' and 1 give C:\out\S3_1.Png.
    ''' </summary>
    Public Sub Picture(Pfad As String, Name As String, Zusatz As Single)

        ' Speichern
        Try

            ' Parameter abfragen
            If Pfad = "" Or Name = "" Then
                MsgBox("Bitte einen Pfad und Dateinamen definieren.")
                Exit Sub
            End If

            ' Ausgabe
            Bild_speichern(PictureBox.Image, Pfad + Name + "_" + CStr(Zusatz) + ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch excp As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds a new 1653 x 2339 bitmap each time, regardless of the control size. Scaling to the
    ''' control is left to the PictureBox, so every call yields the same image. If anything throws,
    ''' the previous image stays in place.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()

        Try


            ' *************************************************************************************
            '   GEG ENEV 2020 Wohngebäude Seite 3
            '   Hintergrund Seite 3 
            ' *************************************************************************************

            ' Bitmap in dem gezeichnet wird
            Dim Grafik As New Bitmap(1653, 2339, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim g As Graphics = Graphics.FromImage(Grafik)

            ' Grafik-Aufbereitung

            g.Clear(Color.White)                                                                                            ' Gesamten Hintergrund weiß
            g.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality

            ' *************************************************************************************
            '   GEG ENEV 2020 Wohngebäude Seite 3
            '   Hintergrund Seite 3 
            ' *************************************************************************************

            g.DrawImage(My.Resources.GEG2020_WB_Seite_3_sw, 0, 0, 1653, 2339)

            ' Grafik in Bildbox kopieren
            g.Dispose()
            Dim Bild_Alt As Image = PictureBox.Image
            PictureBox.Image = Grafik
            If Bild_Alt IsNot Nothing Then Bild_Alt.Dispose()
            ' Zoom keeps the page's aspect ratio, leaving blank bands at the sides or top and
            ' bottom when the control's shape differs.
            PictureBox.SizeMode = PictureBoxSizeMode.Zoom


            ' ENDE

        Catch excp As Exception


        End Try

    End Sub


End Class
