''' <summary>
''' Defines four plain holder classes, each with a name, a Flaeche value and one or two lists of
''' Class_Druck_Eingaben or Class_Druck_Ergebnisse_Zone. Class_Druck_Beleuchtung and
''' Class_Druck_Lueftung add many text and Single fields set by a long constructor.
''' Class_Druck_Warmwasser and Class_Druck_Heizung share one identical layout. Values enter by
''' constructor or setter and leave by getter unchanged, with no validation. The lists are created
''' empty with each object and grow through the references the getters return. The classes share no
''' state.
''' </summary>
Public Class Class_Druck_Beleuchtung
    Private m_Bezeichnung As String
    Private m_Berechnungsart_Text As String
    ''' <summary>
    ''' Held as text rather than as a Boolean flag, so whatever wording the caller supplies is kept
    ''' and returned word for word.
    ''' </summary>
    Private m_Praesenzmelder As String
    Private m_Kontrollsystem As String
    ''' <summary>
    ''' The Beleuchtungsart, Lampenart and Anteil fields form numbered triples by name only. Nothing
    ''' links entry 1 of one triple to entry 1 of another, and an unused entry keeps whatever the
    ''' constructor was given, which may be Nothing.
    ''' </summary>
    Private m_Beleuchtungsart_1 As String
    Private m_Beleuchtungsart_2 As String
    Private m_Beleuchtungsart_3 As String
    Private m_Lampenart_1 As String
    Private m_Lampenart_2 As String
    Private m_Lampenart_3 As String
    Private m_Monatsverteilung As String
    Private m_Referenzanlage As String
    ''' <summary>
    ''' Stored as Single like the other numbers, so whole values are exact only up to 16,777,216 and
    ''' fractional values are accepted.
    ''' </summary>
    Private m_Nummer As Single
    Private m_Flaeche As Single
    ''' <summary>
    ''' This field is the numeric companion of m_Berechnungsart_Text. The class stores both as given
    ''' and never checks that they describe the same choice.
    ''' </summary>
    Private m_Berechnungsart As Single
    Private m_Bewertungsleistung As Single
    ''' <summary>
    ''' Nothing checks that the three shares sum to any whole or stay non-negative. For example,
    ''' 0.5, 0.5 and 0.5 are stored as readily as 0.5, 0.3 and 0.2.
    ''' </summary>
    Private m_Anteil_1 As Single
    Private m_Anteil_2 As Single
    Private m_Anteil_3 As Single

    ''' <summary>
    ''' The field initializer creates this list before the constructor runs, so
    ''' BeleuchtungErgebnisse returns an empty list, not Nothing, on a new object.
    ''' </summary>
    Private m_Beleuchtung_Ergebnisse As New List(Of Class_Druck_Ergebnisse_Zone)

    ''' <summary>
    ''' Assigns every scalar field in parameter order. The results list is not a parameter, so
    ''' results must be added afterwards through BeleuchtungErgebnisse. Because many adjacent
    ''' parameters share a type, swapping two of them compiles without error and silently stores
    ''' values in the wrong fields.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Berechnungsart_Text As String, Praesenzmelder As String, Kontrollsystem As String, Beleuchtungsart_1 As String, Beleuchtungsart_2 As String, Beleuchtungsart_3 As String, Lampenart_1 As String, Lampenart_2 As String, Lampenart_3 As String, Monatsverteilung As String, Referenzanlage As String, Nummer As Single, Flaeche As Single, Berechnungsart As Single, Bewertungsleistung As Single, Anteil_1 As Single, Anteil_2 As Single, Anteil_3 As Single)
        m_Bezeichnung = Bezeichnung
        m_Berechnungsart_Text = Berechnungsart_Text
        m_Praesenzmelder = Praesenzmelder
        m_Kontrollsystem = Kontrollsystem
        m_Beleuchtungsart_1 = Beleuchtungsart_1
        m_Beleuchtungsart_2 = Beleuchtungsart_2
        m_Beleuchtungsart_3 = Beleuchtungsart_3
        m_Lampenart_1 = Lampenart_1
        m_Lampenart_2 = Lampenart_2
        m_Lampenart_3 = Lampenart_3
        m_Monatsverteilung = Monatsverteilung
        m_Referenzanlage = Referenzanlage
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_Berechnungsart = Berechnungsart
        m_Bewertungsleistung = Bewertungsleistung
        m_Anteil_1 = Anteil_1
        m_Anteil_2 = Anteil_2
        m_Anteil_3 = Anteil_3
    End Sub

    Public Property Bezeichnung() As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property

    Public Property Berechnungsart_Text() As String
        Set(value As String)
            m_Berechnungsart_Text = value
        End Set
        Get
            Return m_Berechnungsart_Text
        End Get
    End Property

    Public Property Praesenzmelder() As String
        Set(value As String)
            m_Praesenzmelder = value
        End Set
        Get
            Return m_Praesenzmelder
        End Get
    End Property

    Public Property Kontrollsystem() As String
        Set(value As String)
            m_Kontrollsystem = value
        End Set
        Get
            Return m_Kontrollsystem
        End Get
    End Property

    Public Property Beleuchtungsart_1() As String
        Set(value As String)
            m_Beleuchtungsart_1 = value
        End Set
        Get
            Return m_Beleuchtungsart_1
        End Get
    End Property

    Public Property Beleuchtungsart_2() As String
        Set(value As String)
            m_Beleuchtungsart_2 = value
        End Set
        Get
            Return m_Beleuchtungsart_2
        End Get
    End Property

    Public Property Beleuchtungsart_3() As String
        Set(value As String)
            m_Beleuchtungsart_3 = value
        End Set
        Get
            Return m_Beleuchtungsart_3
        End Get
    End Property

    Public Property Lampenart_1() As String
        Set(value As String)
            m_Lampenart_1 = value
        End Set
        Get
            Return m_Lampenart_1
        End Get
    End Property

    Public Property Lampenart_2() As String
        Set(value As String)
            m_Lampenart_2 = value
        End Set
        Get
            Return m_Lampenart_2
        End Get
    End Property

    Public Property Lampenart_3() As String
        Set(value As String)
            m_Lampenart_3 = value
        End Set
        Get
            Return m_Lampenart_3
        End Get
    End Property

    Public Property Monatsverteilung() As String
        Set(value As String)
            m_Monatsverteilung = value
        End Set
        Get
            Return m_Monatsverteilung
        End Get
    End Property

    Public Property Referenzanlage() As String
        Set(value As String)
            m_Referenzanlage = value
        End Set
        Get
            Return m_Referenzanlage
        End Get
    End Property

    Public Property Nummer() As Single
        Set(value As Single)
            m_Nummer = value
        End Set
        Get
            Return m_Nummer
        End Get
    End Property

    Public Property Flaeche() As Single
        Set(value As Single)
            m_Flaeche = value
        End Set
        Get
            Return m_Flaeche
        End Get
    End Property

    ''' <summary>
    ''' A setter call can leave this value out of step with Berechnungsart_Text, since each is
    ''' stored on its own.
    ''' </summary>
    Public Property Berechnungsart() As Single
        Set(value As Single)
            m_Berechnungsart = value
        End Set
        Get
            Return m_Berechnungsart
        End Get
    End Property

    Public Property Bewertungsleistung() As Single
        Set(value As Single)
            m_Bewertungsleistung = value
        End Set
        Get
            Return m_Bewertungsleistung
        End Get
    End Property

    ''' <summary>
    ''' Setting one share never adjusts the other two.
    ''' </summary>
    Public Property Anteil_1() As Single
        Set(value As Single)
            m_Anteil_1 = value
        End Set
        Get
            Return m_Anteil_1
        End Get
    End Property

    Public Property Anteil_2() As Single
        Set(value As Single)
            m_Anteil_2 = value
        End Set
        Get
            Return m_Anteil_2
        End Get
    End Property

    Public Property Anteil_3() As Single
        Set(value As Single)
            m_Anteil_3 = value
        End Set
        Get
            Return m_Anteil_3
        End Get
    End Property

    ''' <summary>
    ''' The property name differs from its field, m_Beleuchtung_Ergebnisse. The getter hands out the
    ''' live list, so additions a caller makes through it show up in later reads. Set replaces the
    ''' list reference without copying.
    ''' </summary>
    Public Property BeleuchtungErgebnisse As List(Of Class_Druck_Ergebnisse_Zone)
        Get
            Return m_Beleuchtung_Ergebnisse
        End Get
        Set(value As List(Of Class_Druck_Ergebnisse_Zone))
            m_Beleuchtung_Ergebnisse = value
        End Set
    End Property

End Class

''' <summary>
''' Carries a name, an optional Flaeche and two lists. It has the same layout as
''' Class_Druck_Heizung, but the two are separate types, so one cannot be passed where the other is
''' expected.
''' </summary>
Public Class Class_Druck_Warmwasser

    Private m_Bezeichnung As String
    Private m_Flaeche As Single

    ''' <summary>
    ''' Both lists start empty through their initializers, so each getter returns a usable list even
    ''' when neither constructor touches them.
    ''' </summary>
    Private m_Warmwasser_Eingaben As New List(Of Class_Druck_Eingaben)
    Private m_Warmwasser_Ergebnisse As New List(Of Class_Druck_Ergebnisse_Zone)

    ''' <summary>
    ''' Leaves m_Flaeche at 0. A reader cannot tell this apart from an explicit 0 passed to the
    ''' second constructor, so a later Flaeche value of 0 may mean either.
    ''' </summary>
    Public Sub New(Bezeichnung As String)
        m_Bezeichnung = Bezeichnung
    End Sub

    ''' <summary>
    ''' Sets the area together with the name. The lists still start empty and must be filled through
    ''' the list properties.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Flaeche As Single)
        m_Bezeichnung = Bezeichnung
        m_Flaeche = Flaeche
    End Sub

    Public Property Bezeichnung() As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property

    Public Property Flaeche() As Single
        Set(value As Single)
            m_Flaeche = value
        End Set
        Get
            Return m_Flaeche
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the list itself, so callers add input rows directly to it. The setter
    ''' stores the given reference, and if that is Nothing, later reads return Nothing.
    ''' </summary>
    Public Property WarmwasserEingaben() As List(Of Class_Druck_Eingaben)
        Set(value As List(Of Class_Druck_Eingaben))
            m_Warmwasser_Eingaben = value
        End Set
        Get
            Return m_Warmwasser_Eingaben
        End Get
    End Property

    ''' <summary>
    ''' Behaves like WarmwasserEingaben for the results list, which is independent of the input
    ''' list.
    ''' </summary>
    Public Property WarmwasserErgebnisse() As List(Of Class_Druck_Ergebnisse_Zone)
        Set(value As List(Of Class_Druck_Ergebnisse_Zone))
            m_Warmwasser_Ergebnisse = value
        End Set
        Get
            Return m_Warmwasser_Ergebnisse
        End Get
    End Property

End Class

''' <summary>
''' Same layout and behaviour as Class_Druck_Warmwasser: a name, an optional Flaeche and one input
''' list and one results list that start empty.
''' </summary>
Public Class Class_Druck_Heizung

    Private m_Bezeichnung As String
    Private m_Flaeche As Single

    Private m_Heizung_Eingaben As New List(Of Class_Druck_Eingaben)
    Private m_Heizung_Ergebnisse As New List(Of Class_Druck_Ergebnisse_Zone)

    ''' <summary>
    ''' Leaves m_Flaeche at 0, which looks the same as an explicit zero area.
    ''' </summary>
    Public Sub New(Bezeichnung As String)
        m_Bezeichnung = Bezeichnung
    End Sub

    Public Sub New(Bezeichnung As String, Flaeche As Single)
        m_Bezeichnung = Bezeichnung
        m_Flaeche = Flaeche
    End Sub
    Public Property Bezeichnung() As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property
    Public Property Flaeche() As Single
        Set(value As Single)
            m_Flaeche = value
        End Set
        Get
            Return m_Flaeche
        End Get
    End Property

    ''' <summary>
    ''' Returns the live input list, so items added by a caller belong to this object. A Set
    ''' replaces it without copying.
    ''' </summary>
    Public Property HeizungEingaben() As List(Of Class_Druck_Eingaben)
        Set(value As List(Of Class_Druck_Eingaben))
            m_Heizung_Eingaben = value
        End Set
        Get
            Return m_Heizung_Eingaben
        End Get
    End Property

    ''' <summary>
    ''' Returns the live results list, which is kept apart from HeizungEingaben.
    ''' </summary>
    Public Property HeizungErgebnisse() As List(Of Class_Druck_Ergebnisse_Zone)
        Set(value As List(Of Class_Druck_Ergebnisse_Zone))
            m_Heizung_Ergebnisse = value
        End Set
        Get
            Return m_Heizung_Ergebnisse
        End Get
    End Property

End Class

''' <summary>
''' Holds ventilation entries either fully through the long constructor or with only a name through
''' the short one. The lists behave the same in both cases.
''' </summary>
Public Class Class_Druck_Lueftung
    Private m_Bezeichnung As String
    ''' <summary>
    ''' Like the other *_Text fields, this is stored as a String, so presence or absence is recorded
    ''' as whatever text the caller chose rather than as a Boolean.
    ''' </summary>
    Private m_Anlagentyp_Text As String
    Private m_Deckung_Kuehlleistung_Text As String
    Private m_Waermerueckgewinnung_vorhanden_Text As String
    Private m_Heizregister_vorhanden_Text As String
    Private m_Kuehlregister_vorhanden_Text As String
    Private m_Befeuchter_vorhanden_Text As String
    Private m_Zuluftventilator_vorhanden_Text As String
    Private m_Abluftventilator_vorhanden_Text As String
    Private m_Lage_der_Verteilung_Text As String
    Private m_Referenzanlage_Text As String
    Private m_Nummer As Single
    Private m_Flaeche As Single
    ''' <summary>
    ''' This field is the numeric companion of m_Anlagentyp_Text. The class stores both as given and
    ''' never checks that they agree.
    ''' </summary>
    Private m_Anlagentyp As Single

    ''' <summary>
    ''' Both lists are created by their initializers, so they are empty but not Nothing whichever
    ''' constructor runs.
    ''' </summary>
    Private m_Lueftung_Eingaben As New List(Of Class_Druck_Eingaben)
    Private m_Lueftung_Ergebnisse As New List(Of Class_Druck_Ergebnisse_Zone)
    ''' <summary>
    ''' Fills every scalar field in parameter order. Ten String parameters sit side by side, so
    ''' swapping two of them compiles and stores text in the wrong field. The two lists are not
    ''' parameters and start empty.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Anlagentyp_Text As String, Deckung_Kuehlleistung_Text As String, Waermerueckgewinnung_vorhanden_Text As String, Heizregister_vorhanden_Text As String, Kuehlregister_vorhanden_Text As String, Befeuchter_vorhanden_Text As String, Zuluftventilator_vorhanden_Text As String, Abluftventilator_vorhanden_Text As String, Lage_der_Verteilung_Text As String, Referenzanlage_Text As String, Nummer As Single, Flaeche As Single, Anlagentyp As Single)
        m_Bezeichnung = Bezeichnung
        m_Anlagentyp_Text = Anlagentyp_Text
        m_Deckung_Kuehlleistung_Text = Deckung_Kuehlleistung_Text
        m_Waermerueckgewinnung_vorhanden_Text = Waermerueckgewinnung_vorhanden_Text
        m_Heizregister_vorhanden_Text = Heizregister_vorhanden_Text
        m_Kuehlregister_vorhanden_Text = Kuehlregister_vorhanden_Text
        m_Befeuchter_vorhanden_Text = Befeuchter_vorhanden_Text
        m_Zuluftventilator_vorhanden_Text = Zuluftventilator_vorhanden_Text
        m_Abluftventilator_vorhanden_Text = Abluftventilator_vorhanden_Text
        m_Lage_der_Verteilung_Text = Lage_der_Verteilung_Text
        m_Referenzanlage_Text = Referenzanlage_Text
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_Anlagentyp = Anlagentyp
    End Sub

    ''' <summary>
    ''' Sets only the name. Every *_Text field stays Nothing, and Nummer, Flaeche and Anlagentyp
    ''' stay 0 until their setters run, so readers must handle Nothing for the text fields on such
    ''' objects.
    ''' </summary>
    Public Sub New(Bezeichnung As String)
        m_Bezeichnung = Bezeichnung
    End Sub

    Public Property Bezeichnung() As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property

    Public Property Anlagentyp_Text() As String
        Set(value As String)
            m_Anlagentyp_Text = value
        End Set
        Get
            Return m_Anlagentyp_Text
        End Get
    End Property

    Public Property Deckung_Kuehlleistung_Text() As String
        Set(value As String)
            m_Deckung_Kuehlleistung_Text = value
        End Set
        Get
            Return m_Deckung_Kuehlleistung_Text
        End Get
    End Property

    Public Property Waermerueckgewinnung_vorhanden_Text() As String
        Set(value As String)
            m_Waermerueckgewinnung_vorhanden_Text = value
        End Set
        Get
            Return m_Waermerueckgewinnung_vorhanden_Text
        End Get
    End Property

    Public Property Heizregister_vorhanden_Text() As String
        Set(value As String)
            m_Heizregister_vorhanden_Text = value
        End Set
        Get
            Return m_Heizregister_vorhanden_Text
        End Get
    End Property

    Public Property Kuehlregister_vorhanden_Text() As String
        Set(value As String)
            m_Kuehlregister_vorhanden_Text = value
        End Set
        Get
            Return m_Kuehlregister_vorhanden_Text
        End Get
    End Property

    Public Property Befeuchter_vorhanden_Text() As String
        Set(value As String)
            m_Befeuchter_vorhanden_Text = value
        End Set
        Get
            Return m_Befeuchter_vorhanden_Text
        End Get
    End Property

    Public Property Zuluftventilator_vorhanden_Text() As String
        Set(value As String)
            m_Zuluftventilator_vorhanden_Text = value
        End Set
        Get
            Return m_Zuluftventilator_vorhanden_Text
        End Get
    End Property

    Public Property Abluftventilator_vorhanden_Text() As String
        Set(value As String)
            m_Abluftventilator_vorhanden_Text = value
        End Set
        Get
            Return m_Abluftventilator_vorhanden_Text
        End Get
    End Property

    Public Property Lage_der_Verteilung_Text() As String
        Set(value As String)
            m_Lage_der_Verteilung_Text = value
        End Set
        Get
            Return m_Lage_der_Verteilung_Text
        End Get
    End Property

    Public Property Referenzanlage_Text() As String
        Set(value As String)
            m_Referenzanlage_Text = value
        End Set
        Get
            Return m_Referenzanlage_Text
        End Get
    End Property
    Public Property Nummer() As Single
        Set(value As Single)
            m_Nummer = value
        End Set
        Get
            Return m_Nummer
        End Get
    End Property

    Public Property Flaeche() As Single
        Set(value As Single)
            m_Flaeche = value
        End Set
        Get
            Return m_Flaeche
        End Get
    End Property

    ''' <summary>
    ''' A setter call can leave this value out of step with Anlagentyp_Text, since each is stored
    ''' independently.
    ''' </summary>
    Public Property Anlagentyp() As Single
        Set(value As Single)
            m_Anlagentyp = value
        End Set
        Get
            Return m_Anlagentyp
        End Get
    End Property

    ''' <summary>
    ''' Returns the live input list, so callers add rows directly. Set stores the given reference
    ''' without copying, and a later read returns that same list.
    ''' </summary>
    Public Property LueftungEingaben() As List(Of Class_Druck_Eingaben)
        Set(value As List(Of Class_Druck_Eingaben))
            m_Lueftung_Eingaben = value
        End Set
        Get
            Return m_Lueftung_Eingaben
        End Get
    End Property

    ''' <summary>
    ''' Returns the live results list, which is independent of LueftungEingaben. Replacing one list
    ''' never affects the other.
    ''' </summary>
    Public Property LueftungErgebnisse() As List(Of Class_Druck_Ergebnisse_Zone)
        Set(value As List(Of Class_Druck_Ergebnisse_Zone))
            m_Lueftung_Ergebnisse = value
        End Set
        Get
            Return m_Lueftung_Ergebnisse
        End Get
    End Property

End Class
