''' <summary>
''' Describes one element of the list held by Class_Druck_Sommerlicher_Waermeschutz: four strings,
''' including Himmelsrichtung as text, and Flaeche, g_Wert and Neigung as Single values. All values
''' are set in one constructor call and exposed unchanged through read/write properties, and nothing
''' here computes or validates them.
''' </summary>
Public Class Class_Druck_Sommerlicher_Waermeschutz_Fenster
#Region "Eigenschaften"
    Private m_Bezeichnung As String
    ''' <summary>
    ''' Himmelsrichtung is free text, so any grouping by direction depends on the exact strings
    ''' callers use; nothing here normalizes case or spelling.
    ''' </summary>
    Private m_Himmelsrichtung As String
    Private m_Sonnenschutz As String
    Private m_Verglasung As String
    Private m_Flaeche As Single
    Private m_g_Wert As Single
    Private m_Neigung As Single
#End Region

    ''' <summary>
    ''' The four strings come first and the three Singles last, in Flaeche, g_Wert, Neigung order,
    ''' so swapping two of the Singles compiles without error.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String, ByVal Himmelsrichtung As String, ByVal Sonnenschutz As String, ByVal Verglasung As String, ByVal Flaeche As Single, ByVal g_Wert As Single, ByVal Neigung As Single)
        m_Bezeichnung = Bezeichnung
        m_Himmelsrichtung = Himmelsrichtung
        m_Sonnenschutz = Sonnenschutz
        m_Verglasung = Verglasung
        m_Flaeche = Flaeche
        m_g_Wert = g_Wert
        m_Neigung = Neigung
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
    Public Property Himmelsrichtung() As String
        Get
            Return Me.m_Himmelsrichtung
        End Get
        Set(ByVal Value As String)
            Me.m_Himmelsrichtung = Value
        End Set
    End Property
    Public Property Sonnenschutz() As String
        Get
            Return Me.m_Sonnenschutz
        End Get
        Set(ByVal Value As String)
            Me.m_Sonnenschutz = Value
        End Set
    End Property
    Public Property Verglasung() As String
        Get
            Return Me.m_Verglasung
        End Get
        Set(ByVal Value As String)
            Me.m_Verglasung = Value
        End Set
    End Property
    Public Property Flaeche() As Single
        Get
            Return Me.m_Flaeche
        End Get
        Set(ByVal Value As Single)
            ' Changing Flaeche on a row held in a Class_Druck_Sommerlicher_Waermeschutz list does
            ' not update that object's Fensterflaeche totals.
            Me.m_Flaeche = Value
        End Set
    End Property
    Public Property g_Wert() As Single
        Get
            Return Me.m_g_Wert
        End Get
        Set(ByVal Value As Single)
            Me.m_g_Wert = Value
        End Set
    End Property
    Public Property Neigung() As Single
        Get
            Return Me.m_Neigung
        End Get
        Set(ByVal Value As Single)
            Me.m_Neigung = Value
        End Set
    End Property

#End Region

End Class
