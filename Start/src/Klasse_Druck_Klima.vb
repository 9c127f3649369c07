''' <summary>
''' Print-only holder for one cooling system. Text fields are kept exactly as given, with the
''' numeric fields stored beside them. Nothing is checked or derived here.
''' </summary>
Public Class Class_Druck_Klima

#Region "Eigenschaften"
    ''' <summary>
    ''' Label of the system. Like the Text fields below, it is stored as passed, so it can be
    ''' Nothing or empty, and the getter returns it unchanged.
    ''' </summary>
    Private m_Bezeichnung As String
    Private m_Kuehlsystem_Art_Text As String
    Private m_Erzeuger_Zone_Text As String
    Private m_Baujahr_Text As String
    Private m_Uebergabe_Verteilung_Kaeltesystem_Text As String
    Private m_Uebergabe_Art_Text As String
    Private m_Kaeltemaschine_Art_Text As String
    Private m_Teillastregelung_Text As String
    Private m_Referenzanlage_Text As String
    ''' <summary>
    ''' Nummer and Flaeche are Single, which holds about seven significant digits. A Nummer of
    ''' 16777217 is stored and returned as 16777216, so whole numbers above 16777216 may not
    ''' round-trip.
    ''' </summary>
    Private m_Nummer As Single
    Private m_Flaeche As Single
    ''' <summary>
    ''' Stored separately from m_Kuehlsystem_Art_Text. Setting one never updates the other, so
    ''' callers must keep the pair consistent.
    ''' </summary>
    Private m_Kuehlsystem_Art As Single

    'Inhalte
    Private m_Klima_Eingaben As New List(Of Class_Druck_Eingaben)
    ''' <summary>
    ''' Both lists are created by field initializers, which run before the constructor body. A new
    ''' object therefore returns empty lists rather than Nothing until a setter replaces them.
    ''' </summary>
    Private m_Klima_Ergebnisse As New List(Of Class_Druck_Ergebnisse_Zone)
#End Region

    ''' <summary>
    ''' The parameter Referenzanlage fills Referenzanlage_Text. Nine String parameters come first
    ''' and three Single ones last; neighbours share a type, so swapped arguments compile without
    ''' warning.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String, ByVal Kuehlsystem_Art_Text As String, ByVal Erzeuger_Zone_Text As String, ByVal Baujahr_Text As String, ByVal Uebergabe_Verteilung_Kaeltesystem_Text As String, ByVal Uebergabe_Art_Text As String, ByVal Kaeltemaschine_Art_Text As String, ByVal Teillastregelung_Text As String, ByVal Referenzanlage As String, ByVal Nummer As Single, ByVal Flaeche As Single, ByVal Kuehlsystem_Art As Single)
        ' Each argument is copied into its field in parameter order. The lists are not parameters,
        ' so they stay empty until callers fill them through KlimaEingaben and KlimaErgebnisse.
        m_Bezeichnung = Bezeichnung
        m_Kuehlsystem_Art_Text = Kuehlsystem_Art_Text
        m_Erzeuger_Zone_Text = Erzeuger_Zone_Text
        m_Baujahr_Text = Baujahr_Text
        m_Uebergabe_Verteilung_Kaeltesystem_Text = Uebergabe_Verteilung_Kaeltesystem_Text
        m_Uebergabe_Art_Text = Uebergabe_Art_Text
        m_Kaeltemaschine_Art_Text = Kaeltemaschine_Art_Text
        m_Teillastregelung_Text = Teillastregelung_Text
        m_Referenzanlage_Text = Referenzanlage
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        ' Kuehlsystem_Art_Text comes from the second argument and this value from the last one, so
        ' a consistent pair needs matching values at both ends of the argument list.
        m_Kuehlsystem_Art = Kuehlsystem_Art
    End Sub

#Region "Properties"
    Public Property Bezeichnung() As String
        Get
            Return Me.m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            Me.m_Bezeichnung = Value
        End Set
    End Property
    Public Property Kuehlsystem_Art_Text() As String
        Get
            Return Me.m_Kuehlsystem_Art_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Kuehlsystem_Art_Text = Value
        End Set
    End Property
    Public Property Erzeuger_Zone_Text() As String
        Get
            Return Me.m_Erzeuger_Zone_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Erzeuger_Zone_Text = Value
        End Set
    End Property
    Public Property Baujahr_Text() As String
        Get
            Return Me.m_Baujahr_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Baujahr_Text = Value
        End Set
    End Property
    Public Property Uebergabe_Verteilung_Kaeltesystem_Text() As String
        Get
            Return Me.m_Uebergabe_Verteilung_Kaeltesystem_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Uebergabe_Verteilung_Kaeltesystem_Text = Value
        End Set
    End Property
    Public Property Uebergabe_Art_Text() As String
        Get
            Return Me.m_Uebergabe_Art_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Uebergabe_Art_Text = Value
        End Set
    End Property
    Public Property Kaeltemaschine_Art_Text() As String
        Get
            Return Me.m_Kaeltemaschine_Art_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Kaeltemaschine_Art_Text = Value
        End Set
    End Property
    Public Property Teillastregelung_Text() As String
        Get
            Return Me.m_Teillastregelung_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Teillastregelung_Text = Value
        End Set
    End Property
    Public Property Referenzanlage_Text() As String
        Get
            Return Me.m_Referenzanlage_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Referenzanlage_Text = Value
        End Set
    End Property
    Public Property Nummer() As Single
        Get
            Return Me.m_Nummer
        End Get
        Set(ByVal Value As Single)
            Me.m_Nummer = Value
        End Set
    End Property
    ''' <summary>
    ''' Flaeche is returned exactly as stored, with no unit conversion, rounding or sign check, so a
    ''' zero or negative area passes through unchanged.
    ''' </summary>
    Public Property Flaeche() As Single
        Get
            Return Me.m_Flaeche
        End Get
        Set(ByVal Value As Single)
            Me.m_Flaeche = Value
        End Set
    End Property
    Public Property Kuehlsystem_Art() As Single
        Get
            Return Me.m_Kuehlsystem_Art
        End Get
        Set(ByVal Value As Single)
            Me.m_Kuehlsystem_Art = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the live list, not a copy, so items the caller adds become part of this object. The
    ''' setter replaces the reference and accepts Nothing.
    ''' </summary>
    Public Property KlimaEingaben() As List(Of Class_Druck_Eingaben)
        Get
            Return Me.m_Klima_Eingaben
        End Get
        Set(ByVal Value As List(Of Class_Druck_Eingaben))
            Me.m_Klima_Eingaben = Value
        End Set
    End Property
    ''' <summary>
    ''' Like KlimaEingaben, this hands out the live list. Setting Nothing makes the getter return
    ''' Nothing, so a later Add on the result throws NullReferenceException.
    ''' </summary>
    Public Property KlimaErgebnisse() As List(Of Class_Druck_Ergebnisse_Zone)
        Get
            Return Me.m_Klima_Ergebnisse
        End Get
        Set(ByVal Value As List(Of Class_Druck_Ergebnisse_Zone))
            Me.m_Klima_Ergebnisse = Value
        End Set
    End Property
#End Region

End Class
''' <summary>
''' Reduced variant holding only a label and the two lists. It has no area, number or system type.
''' </summary>
Public Class Class_Druck_Klima_WB

#Region "Eigenschaften"
    ''' <summary>
    ''' Only the label is kept here. Code that needs Nummer, Flaeche or Kuehlsystem_Art cannot get
    ''' them from this type and has to use Class_Druck_Klima.
    ''' </summary>
    Private m_Bezeichnung As String
    'Inhalte
    Private m_Klima_Eingaben As New List(Of Class_Druck_Eingaben)
    ''' <summary>
    ''' As in Class_Druck_Klima, both lists start empty through field initializers before the
    ''' constructor runs.
    ''' </summary>
    Private m_Klima_Ergebnisse As New List(Of Class_Druck_Ergebnisse_Zone)
#End Region

    ''' <summary>
    ''' The label is the only constructor input. The lists are filled afterwards through the
    ''' properties.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String)
        m_Bezeichnung = Bezeichnung
    End Sub

#Region "Properties"
    Public Property Bezeichnung() As String
        Get
            Return Me.m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            Me.m_Bezeichnung = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored list itself, so items added through it become part of this object.
    ''' </summary>
    Public Property KlimaEingaben() As List(Of Class_Druck_Eingaben)
        Get
            Return Me.m_Klima_Eingaben
        End Get
        Set(ByVal Value As List(Of Class_Druck_Eingaben))
            Me.m_Klima_Eingaben = Value
        End Set
    End Property
    ''' <summary>
    ''' Same sharing rules as KlimaEingaben: callers get the stored list itself, and setting Nothing
    ''' leaves the getter returning Nothing.
    ''' </summary>
    Public Property KlimaErgebnisse() As List(Of Class_Druck_Ergebnisse_Zone)
        Get
            Return Me.m_Klima_Ergebnisse
        End Get
        Set(ByVal Value As List(Of Class_Druck_Ergebnisse_Zone))
            Me.m_Klima_Ergebnisse = Value
        End Set
    End Property
#End Region

End Class
