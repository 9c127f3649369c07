''' <summary>
''' Bundles, for one Bezeichnung, a set of values: descriptive strings, the S_vorh and S_zul values,
''' area figures, several Kennwert factors, three window area totals, an EnEV integer and a list of
''' Class_Druck_Sommerlicher_Waermeschutz_Fenster rows. The constructor fills every scalar field in
''' one call. The window list starts empty and is filled afterwards through
''' BauteilListSommerlicherWaermeschutz, because the constructor never receives it. Nothing is
''' computed here: every total and Kennwert arrives precomputed and is returned exactly as stored,
''' so keeping the totals consistent with the list rows is up to the caller.
''' </summary>
Public Class Class_Druck_Sommerlicher_Waermeschutz
#Region "Eigenschaften"
    Private m_Bezeichnung As String
    ''' <summary>
    ''' S_Erfuellt is kept as free text rather than a Boolean, so whatever the caller passes is
    ''' returned verbatim, and it is never derived here from S_vorh or S_zul.
    ''' </summary>
    Private m_S_Erfuellt As String
    ''' <summary>
    ''' The three _Text fields sit beside the numeric Kennwert_Bauart, Kennwert_Nachtlueftung and
    ''' Kennwert_Sonnenschutzverglasung fields, but nothing links them, so changing a number through
    ''' its property leaves the matching text unchanged.
    ''' </summary>
    Private m_Kennwert_Bauart_Text As String
    Private m_Kennwert_Nachtlueftung_Text As String
    Private m_Kennwert_Sonnenschutzverglasung_Text As String
    ''' <summary>
    ''' Single keeps about seven significant digits, so figures with more digits are rounded when
    ''' they are stored in these fields.
    ''' </summary>
    Private m_S_vorh As Single
    Private m_S_zul As Single
    Private m_Nettogrundflaeche As Single
    Private m_Aussenwandflaeche As Single
    Private m_Boden_Deckenflaeche As Single
    Private m_Kennwert_Bauart As Single
    Private m_Kennwert_Nachtlueftung As Single
    Private m_Kennwert_Sonnenschutzverglasung As Single
    Private m_Kennwert_Neigung As Single
    Private m_Kennwert_Orientierung As Single
    Private m_Kennwert_Fensterflaechenanteil As Single
    Private m_Kennwert_passive_Kuehlung As Single
    ''' <summary>
    ''' The three window area totals are not recomputed from the list, so after rows are added,
    ''' removed or replaced they keep their construction values unless set explicitly.
    ''' </summary>
    Private m_Fensterflaeche_Gesamt As Single
    Private m_Fensterflaeche_Geneigt_Gesamt As Single
    Private m_Fensterflaeche_Nord_Gesamt As Single

    ''' <summary>
    ''' The list is created together with the object, so a fresh instance exposes an empty list
    ''' rather than Nothing; only the property setter can later replace it with Nothing.
    ''' </summary>
    Private Bauteil_List_Sommerlicher_Waermeschutz_Fenster As New List(Of Class_Druck_Sommerlicher_Waermeschutz_Fenster)
    ''' <summary>
    ''' A plain Integer with no range check; any value passed in is stored as it is.
    ''' </summary>
    Private m_EnEV As Integer
#End Region

    ''' <summary>
    ''' Takes twenty-one positional arguments, many of them Single, so a swapped pair such as
    ''' Aussenwandflaeche and Boden_Deckenflaeche compiles and silently stores the wrong values;
    ''' named arguments at the call site avoid this.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String, ByVal S_Erfuellt As String, ByVal Kennwert_Bauart_Text As String, ByVal Kennwert_Nachtlueftung_Text As String, ByVal Kennwert_Sonnenschutzverglasung_Text As String, ByVal S_vorh As Single, ByVal S_zul As Single, ByVal Nettogrundflaeche As Single, ByVal Aussenwandflaeche As Single, ByVal Boden_Deckenflaeche As Single, ByVal Kennwert_Bauart As Single, ByVal Kennwert_Nachtlueftung As Single, ByVal Kennwert_Sonnenschutzverglasung As Single, ByVal Kennwert_Neigung As Single, ByVal Kennwert_Orientierung As Single, ByVal Kennwert_Fensterflaechenanteil As Single, ByVal Kennwert_passive_Kuehlung As Single, ByVal Fensterflaeche_Gesamt As Single, ByVal Fensterflaeche_Geneigt_Gesamt As Single, ByVal Fensterflaeche_Nord_Gesamt As Single, ByVal EnEV As Integer)
        ' Each argument is assigned directly with no defaulting, so a Nothing string stays Nothing
        ' and a zero or negative Single is kept as given.
        m_Bezeichnung = Bezeichnung
        m_S_Erfuellt = S_Erfuellt
        m_Kennwert_Bauart_Text = Kennwert_Bauart_Text
        m_Kennwert_Nachtlueftung_Text = Kennwert_Nachtlueftung_Text
        m_Kennwert_Sonnenschutzverglasung_Text = Kennwert_Sonnenschutzverglasung_Text
        m_S_vorh = S_vorh
        m_S_zul = S_zul
        m_Nettogrundflaeche = Nettogrundflaeche
        m_Aussenwandflaeche = Aussenwandflaeche
        m_Boden_Deckenflaeche = Boden_Deckenflaeche
        m_Kennwert_Bauart = Kennwert_Bauart
        m_Kennwert_Nachtlueftung = Kennwert_Nachtlueftung
        m_Kennwert_Sonnenschutzverglasung = Kennwert_Sonnenschutzverglasung
        m_Kennwert_Neigung = Kennwert_Neigung
        m_Kennwert_Orientierung = Kennwert_Orientierung
        m_Kennwert_Fensterflaechenanteil = Kennwert_Fensterflaechenanteil
        m_Kennwert_passive_Kuehlung = Kennwert_passive_Kuehlung
        m_Fensterflaeche_Gesamt = Fensterflaeche_Gesamt
        m_Fensterflaeche_Geneigt_Gesamt = Fensterflaeche_Geneigt_Gesamt
        m_Fensterflaeche_Nord_Gesamt = Fensterflaeche_Nord_Gesamt
        m_EnEV = EnEV
    End Sub


#Region "Properties"
    ''' <summary>
    ''' Every property in this region is a plain pass-through to its field, with no validation,
    ''' change notification or side effects.
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            Return Me.m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            Me.m_Bezeichnung = Value
        End Set
    End Property
    Public Property S_Erfuellt() As String
        Get
            Return Me.m_S_Erfuellt
        End Get
        Set(ByVal Value As String)
            Me.m_S_Erfuellt = Value
        End Set
    End Property
    Public Property Kennwert_Bauart_Text() As String
        Get
            Return Me.m_Kennwert_Bauart_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Kennwert_Bauart_Text = Value
        End Set
    End Property
    Public Property Kennwert_Nachtlueftung_Text() As String
        Get
            Return Me.m_Kennwert_Nachtlueftung_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Kennwert_Nachtlueftung_Text = Value
        End Set
    End Property
    Public Property Kennwert_Sonnenschutzverglasung_Text() As String
        Get
            Return Me.m_Kennwert_Sonnenschutzverglasung_Text
        End Get
        Set(ByVal Value As String)
            Me.m_Kennwert_Sonnenschutzverglasung_Text = Value
        End Set
    End Property
    ''' <summary>
    ''' S_vorh and S_zul are exposed separately and nothing here compares them, so any code that
    ''' needs to know whether one exceeds the other must check it itself, independently of
    ''' S_Erfuellt.
    ''' </summary>
    Public Property S_vorh() As Single
        Get
            Return Me.m_S_vorh
        End Get
        Set(ByVal Value As Single)
            Me.m_S_vorh = Value
        End Set
    End Property
    Public Property S_zul() As Single
        Get
            Return Me.m_S_zul
        End Get
        Set(ByVal Value As Single)
            Me.m_S_zul = Value
        End Set
    End Property
    Public Property Nettogrundflaeche() As Single
        Get
            Return Me.m_Nettogrundflaeche
        End Get
        Set(ByVal Value As Single)
            Me.m_Nettogrundflaeche = Value
        End Set
    End Property
    Public Property Aussenwandflaeche() As Single
        Get
            Return Me.m_Aussenwandflaeche
        End Get
        Set(ByVal Value As Single)
            Me.m_Aussenwandflaeche = Value
        End Set
    End Property
    Public Property Boden_Deckenflaeche() As Single
        Get
            Return Me.m_Boden_Deckenflaeche
        End Get
        Set(ByVal Value As Single)
            Me.m_Boden_Deckenflaeche = Value
        End Set
    End Property
    Public Property Kennwert_Bauart() As Single
        Get
            Return Me.m_Kennwert_Bauart
        End Get
        Set(ByVal Value As Single)
            Me.m_Kennwert_Bauart = Value
        End Set
    End Property
    Public Property Kennwert_Nachtlueftung() As Single
        Get
            Return Me.m_Kennwert_Nachtlueftung
        End Get
        Set(ByVal Value As Single)
            Me.m_Kennwert_Nachtlueftung = Value
        End Set
    End Property
    Public Property Kennwert_Sonnenschutzverglasung() As Single
        Get
            Return Me.m_Kennwert_Sonnenschutzverglasung
        End Get
        Set(ByVal Value As Single)
            Me.m_Kennwert_Sonnenschutzverglasung = Value
        End Set
    End Property
    Public Property Kennwert_Neigung() As Single
        Get
            Return Me.m_Kennwert_Neigung
        End Get
        Set(ByVal Value As Single)
            Me.m_Kennwert_Neigung = Value
        End Set
    End Property
    Public Property Kennwert_Orientierung() As Single
        Get
            Return Me.m_Kennwert_Orientierung
        End Get
        Set(ByVal Value As Single)
            Me.m_Kennwert_Orientierung = Value
        End Set
    End Property
    Public Property Kennwert_Fensterflaechenanteil() As Single
        Get
            Return Me.m_Kennwert_Fensterflaechenanteil
        End Get
        Set(ByVal Value As Single)
            Me.m_Kennwert_Fensterflaechenanteil = Value
        End Set
    End Property
    Public Property Kennwert_passive_Kuehlung() As Single
        Get
            Return Me.m_Kennwert_passive_Kuehlung
        End Get
        Set(ByVal Value As Single)
            Me.m_Kennwert_passive_Kuehlung = Value
        End Set
    End Property
    Public Property Fensterflaeche_Gesamt() As Single
        Get
            Return Me.m_Fensterflaeche_Gesamt
        End Get
        Set(ByVal Value As Single)
            Me.m_Fensterflaeche_Gesamt = Value
        End Set
    End Property
    Public Property Fensterflaeche_Geneigt_Gesamt() As Single
        Get
            Return Me.m_Fensterflaeche_Geneigt_Gesamt
        End Get
        Set(ByVal Value As Single)
            Me.m_Fensterflaeche_Geneigt_Gesamt = Value
        End Set
    End Property
    Public Property Fensterflaeche_Nord_Gesamt() As Single
        Get
            Return Me.m_Fensterflaeche_Nord_Gesamt
        End Get
        Set(ByVal Value As Single)
            Me.m_Fensterflaeche_Nord_Gesamt = Value
        End Set
    End Property
    Public Property EnEV() As Integer
        Get
            Return Me.m_EnEV
        End Get
        Set(ByVal Value As Integer)
            Me.m_EnEV = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the list object itself, so a caller that adds or removes Fenster entries
    ''' changes this instance's contents directly. The setter swaps in another list, or Nothing, and
    ''' every later getter call returns that replacement.
    ''' </summary>
    Public Property BauteilListSommerlicherWaermeschutz() As List(Of Class_Druck_Sommerlicher_Waermeschutz_Fenster)
        Get
            Return Me.Bauteil_List_Sommerlicher_Waermeschutz_Fenster
        End Get
        Set(ByVal Value As List(Of Class_Druck_Sommerlicher_Waermeschutz_Fenster))
            ' Replacing the list does not touch Fensterflaeche_Gesamt,
            ' Fensterflaeche_Geneigt_Gesamt or Fensterflaeche_Nord_Gesamt.
            Me.Bauteil_List_Sommerlicher_Waermeschutz_Fenster = Value
        End Set
    End Property
#End Region

End Class
