Imports C1.Win.C1FlexGrid.Classic

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GlaserControl
    Inherits System.Windows.Forms.UserControl

#Region "Declare"

    ''' <summary>
    ''' Holds the build-up's inputs. The public pass-through properties and the private array
    ''' properties below read and write its members directly, so they all share the state of this
    ''' one field.
    ''' </summary>
    Dim Bauteil As VarBauteil
    ''' <summary>
    ''' A separate holder from Bauteil: only Temp and Temperatur read from it here, and none of the
    ''' public setters write to it.
    ''' </summary>
    Dim Bauteilauswertung As VarAuswertung
    ''' <summary>
    ''' The display settings live in fields of the control rather than in Bauteil, and the Grafik
    ''' properties pass them in and out unchanged, with no range check.
    ''' </summary>
    Dim VB_Sprache As Single
    Dim VB_Skalentyp As Single
    Dim VB_Legende As Single
    ''' <summary>
    ''' Two properties share this field, Beschriftung and Beschriftung_Werte, so a write through
    ''' either one is what both getters return afterwards.
    ''' </summary>
    Dim VB_Schrift_Temp As Single
    Dim VB_Grafik_Qualitaet As Single
    Dim Berechnung_Druck_Pi As Single
    Dim Berechnung_Druck_Pe As Single
    Dim Ergebnis As VarErgebnis
    ' Layers 1 to 15, as Add takes them.
    Private Const Schichten_max As Integer = 15

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these fields are WithEvents, assigning another control to one moves its
    ''' Handles-clause event handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents Frame_Randbedingungen As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Menu_Zwischenablage1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Menu_Zwischenablage2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Menu_Zwischenablage3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text_Dunst_Wasserdampfteildruck_Innen As System.Windows.Forms.TextBox
    Friend WithEvents Text_Dunst_Wasserdampfteildruck_Aussen As System.Windows.Forms.TextBox
    Friend WithEvents Label_Wasserdampfteildruck As System.Windows.Forms.Label
    Friend WithEvents Text_Tau_Wasserdampfteildruck_Innen As System.Windows.Forms.TextBox
    Friend WithEvents Text_Tau_Wasserdampfteildruck_Aussen As System.Windows.Forms.TextBox
    Friend WithEvents Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand As System.Windows.Forms.Label
    Friend WithEvents Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand As System.Windows.Forms.TextBox
    Friend WithEvents Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach As System.Windows.Forms.Label
    Friend WithEvents Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach As System.Windows.Forms.TextBox
    Friend WithEvents Check_DIN_4108_3_2010 As System.Windows.Forms.CheckBox
    Friend WithEvents Grafik_Tabelle As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Project text goes straight into Bauteil. Unlike the Waermeschutz setters, these do not call
    ''' Felder_Schreiben, so changing them does not trigger that call.
    ''' </summary>
    Public Property Bauvorhaben As String
        Get
            Return Bauteil.Bauvorhaben
        End Get
        Set(ByVal value As String)
            Bauteil.Bauvorhaben = value
        End Set
    End Property
    Public Property Buerozeile As String
        Get
            Return Bauteil.Buerozeile
        End Get
        Set(ByVal value As String)
            Bauteil.Buerozeile = value
        End Set
    End Property

#Region "Grafik"

    ''' <summary>
    ''' None of the Grafik setters call Felder_Schreiben; they only store the value, so anything
    ''' that depends on these settings has to read them again after a change.
    ''' </summary>
    Public Property Sprache As Single
        Get
            Return VB_Sprache
        End Get
        Set(ByVal value As Single)
            VB_Sprache = value
        End Set
    End Property
    Public Property DatenPfad As String
        Get
            Return Bauteil.DatenPfad
        End Get
        Set(ByVal value As String)
            Bauteil.DatenPfad = value
        End Set
    End Property
    Public Property Beschriftung_Werte As Single
        Get
            Return VB_Schrift_Temp
        End Get
        Set(ByVal value As Single)
            VB_Schrift_Temp = value
        End Set
    End Property
    Public Property Skalentyp As Single
        Get
            Return VB_Skalentyp
        End Get
        Set(ByVal value As Single)
            VB_Skalentyp = value
        End Set
    End Property
    Public Property Legende As Single
        Get
            Return VB_Legende
        End Get
        Set(ByVal value As Single)
            VB_Legende = value
        End Set
    End Property
    ''' <summary>
    ''' Example: setting Beschriftung_Werte to 2 and then Beschriftung to 3 leaves both getters
    ''' returning 3, since both go through VB_Schrift_Temp.
    ''' </summary>
    Public Property Beschriftung As Single
        Get
            Return VB_Schrift_Temp
        End Get
        Set(ByVal value As Single)
            VB_Schrift_Temp = value
        End Set
    End Property

#End Region
#Region "Waermeschutz"

    ''' <summary>
    ''' Each setter in this region stores the value first and then calls Felder_Schreiben, so there
    ''' is one call per assignment. Setting five values in a row runs it five times, and setting a
    ''' value equal to the current one still runs it.
    ''' </summary>
    Public Property RSI As Single
        Get
            Return Bauteil.RSI
        End Get
        Set(ByVal value As Single)
            Bauteil.RSI = value
            ' The assignment comes before the call, so anything Felder_Schreiben reads from
            ' Bauteil already holds the new value. Swapping the two lines would let that call see
            ' the previous value.
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property RSE As Single
        Get
            Return Bauteil.RSE
        End Get
        Set(ByVal value As Single)
            Bauteil.RSE = value
            Me.Felder_Schreiben()
        End Set
    End Property

    ''' <summary>
    ''' The Tau and Dunst values are separate members of Bauteil. Setting Tau_Temp_Innen leaves
    ''' Dunst_Temp_Innen unchanged, and the reverse holds as well.
    ''' </summary>
    Public Property Tau_Temp_Innen As Single
        Get
            Return Bauteil.Tau_Temp_Innen
        End Get
        Set(ByVal value As Single)
            Bauteil.Tau_Temp_Innen = value
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property Tau_Temp_Aussen As Single
        Get
            Return Bauteil.Tau_Temp_Aussen
        End Get
        Set(ByVal value As Single)
            Bauteil.Tau_Temp_Aussen = value
            Me.Felder_Schreiben()
        End Set
    End Property

    Public Property Tau_Feucht_Innen As Single
        Get
            Return Bauteil.Tau_Feucht_Innen
        End Get
        Set(ByVal value As Single)
            Bauteil.Tau_Feucht_Innen = value
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property Tau_Feucht_Aussen As Single
        Get
            Return Bauteil.Tau_Feucht_Aussen
        End Get
        Set(ByVal value As Single)
            Bauteil.Tau_Feucht_Aussen = value
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property Tau_Dauer As Single
        Get
            Return Bauteil.Tau_Dauer
        End Get
        Set(ByVal value As Single)
            Bauteil.Tau_Dauer = value
            Me.Felder_Schreiben()
        End Set
    End Property

    Public Property Dunst_Temp_Innen As Single
        Get
            Return Bauteil.Dunst_Temp_Innen
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Temp_Innen = value
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property Dunst_Temp_Aussen As Single
        Get
            Return Bauteil.Dunst_Temp_Aussen
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Temp_Aussen = value
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property Dunst_Feucht_Innen As Single
        Get
            Return Bauteil.Dunst_Feucht_Innen
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Feucht_Innen = value
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property Dunst_Feucht_Aussen As Single
        Get
            Return Bauteil.Dunst_Feucht_Aussen
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Feucht_Aussen = value
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property Dunst_Temp_Dach As Single
        Get
            Return Bauteil.Dunst_Temp_Dach
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Temp_Dach = value
            Me.Felder_Schreiben()
        End Set
    End Property
    ''' <summary>
    ''' This is typed Single like its neighbours, not Boolean. The setter stores whatever number it
    ''' is given and then makes the same Felder_Schreiben call as the others.
    ''' </summary>
    Public Property Dunst_Temp_Dach_Ja As Single
        Get
            Return Bauteil.Dunst_Temp_Dach_Ja
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Temp_Dach_Ja = value
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property Dunst_Dauer As Single
        Get
            Return Bauteil.Dunst_Dauer
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Dauer = value
            Me.Felder_Schreiben()
        End Set
    End Property

    ''' <summary>
    ''' The partial pressures are plain stored values here. Nothing in these setters derives them
    ''' from temperature and humidity, so a caller can set them independently of Tau_Temp_Innen,
    ''' Tau_Feucht_Innen and their outside counterparts.
    ''' </summary>
    Public Property Tau_Wasserdampfteildruck_Innen As Single
        Get
            Return Bauteil.Tau_Wasserdampfteildruck_Innen
        End Get
        Set(ByVal value As Single)
            Bauteil.Tau_Wasserdampfteildruck_Innen = value
            Me.Felder_Schreiben()
        End Set
    End Property
    Public Property Tau_Wasserdampfteildruck_Aussen As Single
        Get
            Return Bauteil.Tau_Wasserdampfteildruck_Aussen
        End Get
        Set(ByVal value As Single)
            Bauteil.Tau_Wasserdampfteildruck_Aussen = value
            Me.Felder_Schreiben()
        End Set
    End Property

    ''' <summary>
    ''' Like the Tau pressure setters, a write here stores the value in Bauteil before
    ''' Felder_Schreiben runs.
    ''' </summary>
    Public Property Dunst_Wasserdampfteildruck_Innen As Single
        Get
            Return Bauteil.Dunst_Wasserdampfteildruck_Innen
        End Get
        Set(ByVal value As Single)
            Bauteil.Dunst_Wasserdampfteildruck_Innen = value
            Me.Felder_Schreiben()
        End Set
    End Property

#End Region
#End Region

    ' The temperature diagrams read the build-up and write their results under these short names.
    Private ReadOnly Property Bezeichnung As String()
        Get
            ' ReadOnly only stops assigning a new array through these names; it does not stop
            ' element writes. For example, Dicke(2) = 0.1 writes into the array returned from
            ' Bauteil.
            Return Bauteil.Bezeichnung
        End Get
    End Property
    Private ReadOnly Property Dicke As Single()
        Get
            Return Bauteil.Dicke
        End Get
    End Property
    Private ReadOnly Property Schraffur As Single()
        Get
            Return Bauteil.Schraffur
        End Get
    End Property
    ''' <summary>
    ''' Unlike the array properties, UWert can be written. Its setter stores into Bauteil without
    ''' calling Felder_Schreiben, so a result written here triggers no refresh call by itself.
    ''' </summary>
    Private Property UWert As Single
        Get
            Return Bauteil.UWert
        End Get
        Set(ByVal value As Single)
            Bauteil.UWert = value
        End Set
    End Property
    ''' <summary>
    ''' Both result arrays come from Bauteilauswertung rather than Bauteil. They are read-only only
    ''' in the same sense as the arrays above: their elements can still be written.
    ''' </summary>
    Private ReadOnly Property Temp As Single()
        Get
            Return Bauteilauswertung.Temp
        End Get
    End Property
    Private ReadOnly Property Temperatur As Single()
        Get
            Return Bauteilauswertung.Temperatur
        End Get
    End Property

End Class
