' Connects the GlaserControl user control to its host: properties pass values into the shared
' Bauteil record, the constructor fills Bauteil with default layers and climate data, and
' Aktualisieren rebuilds the display. Values go from Bauteil into the text boxes through
' Felder_Schreiben and come back through Felder_Lesen. Aktualisieren reads the boxes before
' drawing, so numeric text in a box overrides a value set directly on Bauteil. DIN_Norm_4108_3
' chooses both which input boxes are visible and which set of graph routines runs. Each resize or
' tab click calls Aktualisieren, which also writes the graphs and tables as JPEG files under
' DatenPfad\temp.
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Math

Partial Public Class GlaserControl
    Inherits UserControl

    ''' <summary>
    ''' Stays False until the constructor's last step, so Resize events raised while
    ''' InitializeComponent or the setup below runs make Aktualisieren do nothing instead of drawing
    ''' from half-built arrays.
    ''' </summary>
    Private Alles_geladen As Boolean = False
    Private Dampf_Fehler(15) As Single
    Private Berechnung_Druck_Psw(15) As Single

    ''' <summary>
    ''' Writing the boxes through Felder_Schreiben matters here: Felder_Lesen reads this value back
    ''' from its text box on each Aktualisieren, so without the refresh the old box text would
    ''' overwrite the new value. The refresh rewrites every climate box and the visibility of the
    ''' norm-dependent fields, not just this one.
    ''' </summary>
    Public Property Dunst_Wasserdampfteildruck_Aussen() As Single
        Get
            Return Bauteil.Dunst_Wasserdampfteildruck_Aussen
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Wasserdampfteildruck_Aussen = value
            Felder_Schreiben()
        End Set
    End Property
    Public Property Dunst_Saettigungsdampfdruck_Taubereich_Wand() As Single
        Get
            Return Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Wand
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Wand = value
            Felder_Schreiben()
        End Set
    End Property
    Public Property Dunst_Saettigungsdampfdruck_Taubereich_Dach() As Single
        Get
            Return Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Dach
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Dach = value
            Felder_Schreiben()
        End Set
    End Property
    ''' <summary>
    ''' Not read back by Felder_Lesen, so this setter is the way to switch the norm in this file.
    ''' Felder_Schreiben then swaps the visible input fields; values other than 0 or 1 tick the
    ''' check box but leave visibility as it was.
    ''' </summary>
    Public Property DIN_Norm_4108_3() As Single
        Get
            Return Bauteil.DIN_Norm_4108_3
        End Get
        Set(ByVal value As Single)
            Bauteil.DIN_Norm_4108_3 = value
            Felder_Schreiben()
        End Set
    End Property
    ''' <summary>
    ''' Unlike the properties above, this one and the three below only store the value and do not
    ''' refresh any box or graph.
    ''' </summary>
    Public Property Grafik_Qualitaet() As Single
        Get
            Return VB_Grafik_Qualitaet
        End Get
        Set(ByVal value As Single)
            VB_Grafik_Qualitaet = value
        End Set
    End Property
    Public Property Typ() As String
        Get
            Return Bauteil.Typ
        End Get
        Set(ByVal value As String)
            Bauteil.Typ = value
        End Set
    End Property
    Public Property Prozent() As Single
        Get
            Return Bauteil.Prozent
        End Get
        Set(ByVal value As Single)
            Bauteil.Prozent = value
        End Set
    End Property
    Public Property Schichtbereich() As String
        Get
            Return Bauteil.Schichtbereich
        End Get
        Set(ByVal value As String)
            Bauteil.Schichtbereich = value
        End Set
    End Property

    ''' <summary>
    ''' The order matters: Sprache_setzen labels the grids before they are filled, the ReDims must
    ''' come before clear() because Add writes into those arrays, and Alles_geladen is set last.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)

        Sprache_setzen()

        ' Layer arrays get 16 slots, indexes 0 to 15; Add only writes indexes 1 to Schichten_max,
        ' so slot 0 stays at its default.
        ReDim Bauteil.Bezeichnung(0 To 15)
        ReDim Bauteil.Dichte(0 To 15)
        ReDim Bauteil.Dicke(0 To 15)
        ReDim Bauteil.Lambda(0 To 15)
        ReDim Bauteil.Mue_Min(0 To 15)
        ReDim Bauteil.Mue_Max(0 To 15)
        ReDim Bauteil.Schraffur(0 To 15)
        ' Result arrays get 18 slots, indexes 0 to 17, two more than the layer arrays.
        ReDim Bauteilauswertung.Temperatur(0 To 17)
        ReDim Bauteilauswertung.Lambda(0 To 17)
        ReDim Bauteilauswertung.Temp(0 To 17)
        ReDim Bauteilauswertung.Dampf(0 To 17)
        ReDim Bauteilauswertung.Dampf_Dunst(0 To 17)
        ReDim Bauteilauswertung.Temp_Dunst(0 To 17)
        ReDim Bauteilauswertung.Lambda_Dunst(0 To 17)
        ' Calls Clear (names are not case-sensitive in VB), which fills layers 1 to 15 with empty,
        ' zero layers.
        clear()

        ' All image files from Picture go into a temp folder under this directory.
        Bauteil.DatenPfad = My.Application.Info.DirectoryPath

        Bauteil.Bauvorhaben = ""
        Bauteil.Buerozeile = ""

        ' Shown with two decimals in Text_RSI and Text_RSE once Felder_Schreiben runs.
        Bauteil.RSI = 0.04
        Bauteil.RSE = 0.13

        Bauteil.DIN_Norm_4108_3 = 0

        ' The constructor never calls Felder_Schreiben, so until it runs the boxes hold their
        ' designer text, and any numeric text there would replace these defaults on the first
        ' Aktualisieren.
        Bauteil.Tau_Temp_Innen = 20 : Bauteil.Tau_Temp_Aussen = -10 : Bauteil.Tau_Feucht_Innen = 50 : Bauteil.Tau_Feucht_Aussen = 80
        Bauteil.Tau_Wasserdampfteildruck_Innen = 0 : Bauteil.Tau_Wasserdampfteildruck_Aussen = 0
        ' Shown without decimals in Text_Tau_Stunden; Dunst_Dauer below goes to Text_Dunst_Stunden
        ' the same way.
        Bauteil.Tau_Dauer = 1440

        Bauteil.Dunst_Temp_Innen = 12 : Bauteil.Dunst_Temp_Aussen = 12 : Bauteil.Dunst_Feucht_Innen = 70
        Bauteil.Dunst_Feucht_Aussen = 70
        Bauteil.Dunst_Dauer = 2160

        ' Zero leaves Check_Dunst_Temp_Dach_Ja unticked, because Felder_Schreiben ticks it for any
        ' nonzero value.
        Bauteil.Dunst_Temp_Dach_Ja = 0
        Bauteil.Dunst_Temp_Dach = 20
        Bauteil.Dunst_Wasserdampfteildruck_Innen = 0
        Bauteil.Dunst_Wasserdampfteildruck_Aussen = 0
        Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Wand = 0
        Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Dach = 0
        VB_Sprache = 1
        VB_Skalentyp = 1
        VB_Legende = 1
        VB_Schrift_Temp = 1
        VB_Grafik_Qualitaet = 1

        Tabelle_Vorbereiten()

        Alles_geladen = True


    End Sub
    ''' <summary>
    ''' Called from the constructor, from Clear and from each Aktualisieren, so labels always follow
    ''' the current My.Settings texts. Tabs 0 to 5 must exist on TabControl.
    ''' </summary>
    Public Sub Sprache_setzen()
        TabControl.Tabs(0).Text = My.Settings.Beschriftung_Temperaturverlauf
        TabControl.Tabs(1).Text = My.Settings.Beschriftung_Tauperiode
        TabControl.Tabs(2).Text = My.Settings.Beschriftung_Verdunstungsperiode
        TabControl.Tabs(3).Text = My.Settings.Beschriftung_Berechnungstabelle
        TabControl.Tabs(4).Text = My.Settings.Beschriftung_Auswertung
        TabControl.Tabs(5).Text = My.Settings.Beschriftung_Randbedingungen
        Frame_Auswertung.Text = My.Settings.Beschriftung_Auswertung
        Frame_Randbedingungen.Text = My.Settings.Beschriftung_Randbedingungen
        'tab 1
        Label_Tauperiode.Text = My.Settings.Beschriftung_Tauperiode
        Label_Verdunstungsperiode.Text = My.Settings.Beschriftung_Verdunstungsperiode
        Label_Innenseite_1.Text = My.Settings.Beschriftung_Innenseite
        Label_Innenseite_2.Text = My.Settings.Beschriftung_Innenseite
        Label_Aussenseite_1.Text = My.Settings.Beschriftung_Aussenseite
        Label_Aussenseite_2.Text = My.Settings.Beschriftung_Aussenseite
        Label_Temp.Text = My.Settings.Beschriftung_Lufttemperatur
        Label_Feucht.Text = My.Settings.Beschriftung_relative_Feuchte
        Label_Tau_Stunden.Text = My.Settings.Beschriftung_Dauer
        Label_Dunst_Temp_Dach.Text = My.Settings.Beschriftung_Oberflaechentemperatur
        Check_Dunst_Temp_Dach_Ja.Text = My.Settings.Beschriftung_Dachbauteil
        'tab 3
        Label_A_Taubereich.Text = My.Settings.Beschriftung_Taubereich
        Label_A_Tauwassermenge.Text = My.Settings.Beschriftung_Tauwassermenge
        Label_A_Verdunstungsbereich.Text = My.Settings.Beschriftung_Verdunstungsbereich
        Label_A_Verdunstungsmenge.Text = My.Settings.Beschriftung_Verdunstungsmenge
        ' Tab 2 
        Tabelle_Berechnung_links.TextMatrix(0, 0) = My.Settings.Beschriftung_Schicht
        Tabelle_Berechnung_links.TextMatrix(0, 1) = My.Settings.Beschriftung_Material
        Tabelle_Berechnung_links.TextMatrix(0, 2) = My.Settings.Beschriftung_Dicke
        Tabelle_Berechnung_links.TextMatrix(0, 3) = My.Settings.Beschriftung_Lambda
        Tabelle_Berechnung_links.TextMatrix(1, 0) = My.Settings.Beschriftung_Nr & "."
        ' Layer a goes into row a + 2: layer 1 is row 3 and layer 15 is row 17, between the inner
        ' heat-transfer row 2 and the outer row 18 written below.
        For a = 1 To Schichten_max Step 1
            Tabelle_Berechnung_links.TextMatrix(a + 2, 0) = My.Settings.Beschriftung_Schicht & " " & a
        Next
        Tabelle_Berechnung_links.TextMatrix(2, 1) = My.Settings.Beschriftung_Waermeuebergang_innen
        Tabelle_Berechnung_links.TextMatrix(18, 1) = My.Settings.Beschriftung_Waermeuebergang_aussen
        Tabelle_Berechnung_rechts.TextMatrix(0, 0) = My.Settings.Beschriftung_Temp & "."
    End Sub
    ''' <summary>
    ''' Resets only the layer data of layers 1 to 15; climate values, results and slot 0 are not
    ''' touched. Schichten_max must be at least 15, or each Add above it shows the limit message.
    ''' </summary>
    Public Sub Clear()
        'Setzt einen Default Bauteilaufbau vor
        Add(1, "", 0, 0, 0, 0, 0, 0)
        Add(2, "", 0, 0, 0, 0, 0, 0)
        Add(3, "", 0, 0, 0, 0, 0, 0)
        Add(4, "", 0, 0, 0, 0, 0, 0)
        Add(5, "", 0, 0, 0, 0, 0, 0)
        Add(6, "", 0, 0, 0, 0, 0, 0)
        Add(7, "", 0, 0, 0, 0, 0, 0)
        Add(8, "", 0, 0, 0, 0, 0, 0)
        Add(9, "", 0, 0, 0, 0, 0, 0)
        Add(10, "", 0, 0, 0, 0, 0, 0)
        Add(11, "", 0, 0, 0, 0, 0, 0)
        Add(12, "", 0, 0, 0, 0, 0, 0)
        Add(13, "", 0, 0, 0, 0, 0, 0)
        Add(14, "", 0, 0, 0, 0, 0, 0)
        Add(15, "", 0, 0, 0, 0, 0, 0)
        Sprache_setzen()
    End Sub
    ''' <summary>
    ''' The outer Try only covers reading the Image and Picture properties, since Bild_Speichern
    ''' already swallows save errors. The two table grids are saved as separate files next to the
    ''' four graphs.
    ''' </summary>
    Public Sub Picture()
        '  Save the various pictures of the CTL documents
        Dim Picture_1 As Image
        Dim Picture_2 As Image

        ' A save that fails is skipped and the remaining files are still written. The temp
        ' folder under DatenPfad must already exist.
        Try
            Picture_1 = Grafik_Temp.Image
            Bild_Speichern(Picture_1, Bauteil.DatenPfad & "\temp\Temperatur.jpg")
            Picture_1 = Grafik_Tau.Image
            Bild_Speichern(Picture_1, Bauteil.DatenPfad & "\temp\Tauperiode.jpg")
            Picture_1 = Grafik_Dunst.Image
            Bild_Speichern(Picture_1, Bauteil.DatenPfad & "\temp\Verdunstungsperiode.jpg")
            Picture_1 = Grafik_Tabelle.Image
            Bild_Speichern(Picture_1, Bauteil.DatenPfad & "\temp\Tabelle.jpg")
            Picture_1 = Tabelle_Berechnung_links.Picture
            Bild_Speichern(Picture_1, Bauteil.DatenPfad & "\temp\Tabelle_1.jpg")
            Picture_2 = Tabelle_Berechnung_rechts.Picture
            Bild_Speichern(Picture_2, Bauteil.DatenPfad & "\temp\Tabelle_2.jpg")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Any failure, including a Nothing image or a missing folder, is ignored and no file is
    ''' written.
    ''' </summary>
    Private Sub Bild_Speichern(ByVal Bild As Image, ByVal Datei As String)
        Try
            Bild.Save(Datei, System.Drawing.Imaging.ImageFormat.Jpeg)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Zusatz is turned into text with the current culture, so Zusatz 2 gives Temperatur_2.jpg, and
    ''' 1.5 gives Temperatur_1.5.jpg or Temperatur_1,5.jpg depending on the decimal separator. This
    ''' allows several sets of images to sit side by side.
    ''' </summary>
    Public Sub Picture(ByVal Zusatz As Single)
        '  Save the various pictures of the CTL documents
        Dim Picture_1 As Image
        Dim Picture_2 As Image
        Dim Picture_3 As Image
        Try
            Picture_1 = Grafik_Temp.Image
            Bild_Speichern(Picture_1, Bauteil.DatenPfad & "\temp\Temperatur_" & Zusatz & ".jpg")
            Picture_2 = Grafik_Tau.Image
            Bild_Speichern(Picture_2, Bauteil.DatenPfad & "\temp\Tauperiode_" & Zusatz & ".jpg")
            Picture_3 = Grafik_Dunst.Image
            Bild_Speichern(Picture_3, Bauteil.DatenPfad & "\temp\Verdunstungsperiode_" & Zusatz & ".jpg")
            Picture_1 = Grafik_Tabelle.Image
            Bild_Speichern(Picture_1, Bauteil.DatenPfad & "\temp\Tabelle_" & Zusatz & ".jpg")
            Picture_1 = Tabelle_Berechnung_links.Picture
            Bild_Speichern(Picture_1, Bauteil.DatenPfad & "\temp\Tabelle_1_" & Zusatz & ".jpg")
            Picture_2 = Tabelle_Berechnung_rechts.Picture
            Bild_Speichern(Picture_2, Bauteil.DatenPfad & "\temp\Tabelle_2_" & Zusatz & ".jpg")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves without Bild_Speichern, so a failure lands in this method's own Try and is ignored
    ''' there.
    ''' </summary>
    Public Sub Picture_nur_Temperatur(ByVal Zusatz As Single)
        '  Save the various pictures of the CTL documents
        Dim Picture_1 As Image
        Try
            Picture_1 = Grafik_Temp.Image
            Picture_1.Save(Bauteil.DatenPfad & "\temp\Temperatur_" & Zusatz & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Nr outside 1 to Schichten_max only shows the limit message and stores nothing. Nr is a
    ''' Single and is rounded when used as an index, so 0.6 passes the check and writes slot 1.
    ''' Dicke is stored multiplied by 10000, so 0.2 becomes 2000.
    ''' </summary>
    Public Sub Add(ByVal Nr As Single, ByVal Bezeichnung As String, ByVal Dichte As Single, ByVal Dicke As Single, ByVal Lambda As Single, ByVal Mue_Min As Single, ByVal Mue_Max As Single, ByVal Schraffur As Single)
        If Nr <= Schichten_max And Nr > 0 Then
            Bauteil.Bezeichnung(Nr) = Bezeichnung
            Bauteil.Dichte(Nr) = Dichte
            Bauteil.Dicke(Nr) = Dicke * 10000
            Bauteil.Lambda(Nr) = Lambda
            Bauteil.Mue_Min(Nr) = Mue_Min
            Bauteil.Mue_Max(Nr) = Mue_Max
            Bauteil.Schraffur(Nr) = Schraffur
        Else
            MsgBox(My.Settings.Meldung_max_Anzahl)
        End If
    End Sub
    ''' <summary>
    ''' FormatNumber rounds to the given decimals, and Felder_Lesen later reads that rounded text
    ''' back, so a value of 12.37 becomes 12.4 after one Aktualisieren.
    ''' </summary>
    Public Sub Felder_Schreiben()
        '----------------------------------------------------------------------------
        'Schreibt die Werte für die Klimadaten in die Eingabefelder
        Text_RSI.Text = FormatNumber(Bauteil.RSI, 2)
        Text_RSE.Text = FormatNumber(Bauteil.RSE, 2)
        ' Not applies to the whole comparison, so the box is ticked for any nonzero value.
        Check_DIN_4108_3_2010.Checked = Not Bauteil.DIN_Norm_4108_3 = 0
        Text_Tau_Temp_Innen.Text = FormatNumber(Bauteil.Tau_Temp_Innen, 1)
        Text_Tau_Temp_Aussen.Text = FormatNumber(Bauteil.Tau_Temp_Aussen, 1)
        Text_Tau_Feucht_Innen.Text = FormatNumber(Bauteil.Tau_Feucht_Innen, 1)
        Text_Tau_Feucht_Aussen.Text = FormatNumber(Bauteil.Tau_Feucht_Aussen, 1)
        Text_Tau_Stunden.Text = FormatNumber(Bauteil.Tau_Dauer, 0)
        Text_Tau_Wasserdampfteildruck_Innen.Text = FormatNumber(Bauteil.Tau_Wasserdampfteildruck_Innen, 1)
        Text_Tau_Wasserdampfteildruck_Aussen.Text = FormatNumber(Bauteil.Tau_Wasserdampfteildruck_Aussen, 1)
        Text_Dunst_Temp_Innen.Text = FormatNumber(Bauteil.Dunst_Temp_Innen, 1)
        Text_Dunst_Temp_Aussen.Text = FormatNumber(Bauteil.Dunst_Temp_Aussen, 1)
        Text_Dunst_Feucht_Innen.Text = FormatNumber(Bauteil.Dunst_Feucht_Innen, 1)
        Text_Dunst_Feucht_Aussen.Text = FormatNumber(Bauteil.Dunst_Feucht_Aussen, 1)
        Text_Dunst_Stunden.Text = FormatNumber(Bauteil.Dunst_Dauer, 0)
        Text_Dunst_Temp_Dach.Text = FormatNumber(Bauteil.Dunst_Temp_Dach, 1)
        Check_Dunst_Temp_Dach_Ja.Checked = Not Bauteil.Dunst_Temp_Dach_Ja = 0
        Text_Dunst_Wasserdampfteildruck_Innen.Text = FormatNumber(Bauteil.Dunst_Wasserdampfteildruck_Innen, 1)
        Text_Dunst_Wasserdampfteildruck_Aussen.Text = FormatNumber(Bauteil.Dunst_Wasserdampfteildruck_Aussen, 1)
        Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text = FormatNumber(Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Wand, 1)
        Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text = FormatNumber(Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Dach, 1)

        '-----------------------------------------------------------------------------------------------------
        'Die Anzeigeoptionen hängen ab oder Normausgabe oder Norm 4108-3/2010 eingeschaltet wird
        Select Case Bauteil.DIN_Norm_4108_3
            Case 0 '   !!!Diagrammausgabe entsprechend DIN 4108-3/2001!!!!
                Text_Dunst_Temp_Innen.Visible = True
                Text_Dunst_Temp_Aussen.Visible = True
                Text_Dunst_Feucht_Innen.Visible = True
                Text_Dunst_Feucht_Aussen.Visible = True
                Label_Wasserdampfteildruck.Visible = False
                Text_Tau_Wasserdampfteildruck_Innen.Visible = False
                Text_Tau_Wasserdampfteildruck_Aussen.Visible = False
                Text_Dunst_Wasserdampfteildruck_Innen.Visible = False
                Text_Dunst_Wasserdampfteildruck_Aussen.Visible = False
                Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Visible = False
                Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Visible = False
                Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Visible = False
                Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Visible = False
                Label_Dunst_Temp_Dach.Visible = True
                Text_Dunst_Temp_Dach.Visible = True
            Case 1 '   !!!Diagrammausgabe entsprechend DIN 4108-3/2010!!!!
                Text_Dunst_Temp_Innen.Visible = False
                Text_Dunst_Temp_Aussen.Visible = False
                Text_Dunst_Feucht_Innen.Visible = False
                Text_Dunst_Feucht_Aussen.Visible = False
                Label_Wasserdampfteildruck.Visible = True
                Text_Tau_Wasserdampfteildruck_Innen.Visible = True
                Text_Tau_Wasserdampfteildruck_Aussen.Visible = True
                Text_Dunst_Wasserdampfteildruck_Innen.Visible = True
                Text_Dunst_Wasserdampfteildruck_Aussen.Visible = True
                Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Visible = True
                Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Visible = True
                Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Visible = True
                Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Visible = True
                Label_Dunst_Temp_Dach.Visible = False
                Text_Dunst_Temp_Dach.Visible = False
        End Select
    End Sub
    Public Sub Felder_Lesen()
        ' Each box is converted to a number with the current culture. Empty or non-numeric text
        ' keeps the value stored before, so Resize and tab clicks that run Aktualisieren go on.
        Bauteil.RSI = Zahl_Lesen(Text_RSI.Text, Bauteil.RSI)
        Bauteil.RSE = Zahl_Lesen(Text_RSE.Text, Bauteil.RSE)
        Bauteil.Tau_Temp_Innen = Zahl_Lesen(Text_Tau_Temp_Innen.Text, Bauteil.Tau_Temp_Innen)
        Bauteil.Tau_Temp_Aussen = Zahl_Lesen(Text_Tau_Temp_Aussen.Text, Bauteil.Tau_Temp_Aussen)
        Bauteil.Tau_Feucht_Innen = Zahl_Lesen(Text_Tau_Feucht_Innen.Text, Bauteil.Tau_Feucht_Innen)
        Bauteil.Tau_Feucht_Aussen = Zahl_Lesen(Text_Tau_Feucht_Aussen.Text, Bauteil.Tau_Feucht_Aussen)
        Bauteil.Tau_Dauer = Zahl_Lesen(Text_Tau_Stunden.Text, Bauteil.Tau_Dauer)
        Bauteil.Tau_Wasserdampfteildruck_Innen = Zahl_Lesen(Text_Tau_Wasserdampfteildruck_Innen.Text, Bauteil.Tau_Wasserdampfteildruck_Innen)
        Bauteil.Tau_Wasserdampfteildruck_Aussen = Zahl_Lesen(Text_Tau_Wasserdampfteildruck_Aussen.Text, Bauteil.Tau_Wasserdampfteildruck_Aussen)
        Bauteil.Dunst_Temp_Innen = Zahl_Lesen(Text_Dunst_Temp_Innen.Text, Bauteil.Dunst_Temp_Innen)
        Bauteil.Dunst_Temp_Aussen = Zahl_Lesen(Text_Dunst_Temp_Aussen.Text, Bauteil.Dunst_Temp_Aussen)
        Bauteil.Dunst_Feucht_Innen = Zahl_Lesen(Text_Dunst_Feucht_Innen.Text, Bauteil.Dunst_Feucht_Innen)
        Bauteil.Dunst_Feucht_Aussen = Zahl_Lesen(Text_Dunst_Feucht_Aussen.Text, Bauteil.Dunst_Feucht_Aussen)
        Bauteil.Dunst_Dauer = Zahl_Lesen(Text_Dunst_Stunden.Text, Bauteil.Dunst_Dauer)
        Bauteil.Dunst_Temp_Dach = Zahl_Lesen(Text_Dunst_Temp_Dach.Text, Bauteil.Dunst_Temp_Dach)
        ' Taken straight from the check box; if the field is numeric, VB stores True as -1, which
        ' Felder_Schreiben's nonzero test still shows as ticked.
        Bauteil.Dunst_Temp_Dach_Ja = Check_Dunst_Temp_Dach_Ja.Checked
        Bauteil.Dunst_Wasserdampfteildruck_Innen = Zahl_Lesen(Text_Dunst_Wasserdampfteildruck_Innen.Text, Bauteil.Dunst_Wasserdampfteildruck_Innen)
        Bauteil.Dunst_Wasserdampfteildruck_Aussen = Zahl_Lesen(Text_Dunst_Wasserdampfteildruck_Aussen.Text, Bauteil.Dunst_Wasserdampfteildruck_Aussen)
        Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Wand = Zahl_Lesen(Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text, Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Wand)
        Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Dach = Zahl_Lesen(Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text, Bauteil.Dunst_Saettigungsdampfdruck_Taubereich_Dach)
    End Sub
    ''' <summary>
    ''' IsNumeric and CSng both use the current culture, so in a German culture "12,5" gives 12.5,
    ''' while "" or "abc" return Bisher unchanged.
    ''' </summary>
    Private Function Zahl_Lesen(ByVal Text As String, ByVal Bisher As Single) As Single
        If IsNumeric(Text) Then Return CSng(Text)
        Return Bisher
    End Function
    ''' <summary>
    ''' The steps run in this order so that labels and box values are current before drawing, old
    ''' table text is cleared before the new table is written, and the saved images show the
    ''' finished graphs. Each call writes image files to disk, including calls from resizing.
    ''' </summary>
    Public Sub Aktualisieren()
        '----------------------------------------------------------------------------
        ' Dies ist die Routine, die eigentlich die gesamte Grafik neu aufbaut
        ' ist die Grafik vorhanden, so wird sie nur Aktualisiert
        If Alles_geladen Then
            Sprache_setzen()
            Felder_Lesen()
            Tabelle_Inhalt_Loeschen()
            ' Values other than 0 or 1 draw no graphs, but the table is still updated and the
            ' images still saved.
            Select Case Bauteil.DIN_Norm_4108_3
                Case 0
                    Grafik_Temp_Aktualisieren()
                    Grafik_Tauperiode_Aktualisieren()
                    Grafik_Verdunstungsperiode_Aktualisieren()
                Case 1
                    Grafik_Temp_2010_Aktualisieren()
                    Grafik_Tauperiode_2010_Aktualisieren()
                    Grafik_Verdunstungsperiode_2010_Aktualisieren()
            End Select
            Tabelle_Aktualisieren()
            Picture()
        End If
    End Sub
    ''' <summary>
    ''' Each tab click rebuilds everything, so the shown tab reflects the current box values.
    ''' </summary>
    Private Sub TabControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.Click
        Aktualisieren()
    End Sub
    Private Sub GlaserControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Aktualisieren()
    End Sub
    ''' <summary>
    ''' The left grid is resized to the TabControl before clearing: a TabControl 800 wide gives a
    ''' grid 633 wide and a material column 203 wide.
    ''' </summary>
    Private Sub Tabelle_Inhalt_Loeschen()
        Tabelle_Berechnung_links.Width = TabControl.Width - 167
        Tabelle_Berechnung_links.ColWidth(1) = Tabelle_Berechnung_links.Size.Width - 430
        ' Column 4 of the two heat-transfer rows is cleared separately because the loop below only
        ' covers the layer rows.
        Tabelle_Berechnung_links.TextMatrix(2, 4) = ""
        Tabelle_Berechnung_links.TextMatrix(18, 4) = ""
        ' Rows 3 to 17 are layers 1 to 15, columns 1 to 6 are cleared, and column 0 keeps its
        ' labels.
        For Zeile = 3 To 17
            For Spalte = 1 To 6
                Tabelle_Berechnung_links.TextMatrix(Zeile, Spalte) = ""
            Next
        Next
        ' The right grid is cleared over rows 2 to 19 and includes column 0, unlike the left grid,
        ' whose column 0 keeps its labels.
        For Zeile = 2 To 19
            For Spalte = 0 To 2
                Tabelle_Berechnung_rechts.TextMatrix(Zeile, Spalte) = ""
            Next
        Next
    End Sub
End Class
