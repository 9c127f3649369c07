''' <summary>
''' Four plain record classes hold the text of output rows: input rows with a value and a reference
''' value, input rows with four value columns, result rows with twelve monthly values plus a year
''' value, and material-list rows. Each class only stores its constructor arguments in private
''' fields and hands them back unchanged through read-write properties. No class depends on another,
''' and there is no shared state. Every column except the integers Zeilenart and Ueberschrift is a
''' string, so the caller must do any number formatting, rounding and unit text before construction.
''' Nothing is validated: Nothing, empty strings and any integer are stored as given.
''' </summary>
Public Class Class_Druck_Eingaben

    'Eigenschaften der Klasse definieren
    Private m_Bezeichnung As String                     'Bezeichnung der Variable
    ''' <summary>
    ''' Integer with no range check. The class never branches on it, so only the code that reads
    ''' this object decides what each value means.
    ''' </summary>
    Private m_Zeilenart As Integer                      'Zeilenart
    Private m_Einheit As String                         'Einheit
    Private m_Formelzeichen As String                   'Formelzeichen
    ''' <summary>
    ''' Wert and Wert_Referenz are kept as two independent strings. Nothing here parses, compares or
    ''' converts them.
    ''' </summary>
    Private m_Wert As String                            'Wert der Variable
    Private m_Wert_Referenz As String                   'Wert_Referenz der Variable

    ''' <summary>
    ''' Arguments are positional, and five of the six are strings, so swapping two string arguments
    ''' compiles without warning. The order is Bezeichnung, Zeilenart, Einheit, Formelzeichen, Wert,
    ''' Wert_Referenz.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String, ByVal Zeilenart As Integer, ByVal Einheit As String, ByVal Formelzeichen As String, ByVal Wert As String, ByVal Wert_Referenz As String)
        m_Bezeichnung = Bezeichnung
        m_Zeilenart = Zeilenart
        m_Einheit = Einheit
        m_Formelzeichen = Formelzeichen
        m_Wert = Wert
        m_Wert_Referenz = Wert_Referenz

    End Sub

    ''' <summary>
    ''' Every property of this class simply reads or writes its field. A value set after
    ''' construction replaces the constructor value with no check and no notification.
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            m_Bezeichnung = Value
        End Set
    End Property

    Public Property Zeilenart() As Integer
        Get
            Return m_Zeilenart
        End Get
        Set(ByVal Value As Integer)
            m_Zeilenart = Value
        End Set
    End Property

    Public Property Einheit() As String
        Get
            Return m_Einheit
        End Get
        Set(ByVal Value As String)
            m_Einheit = Value
        End Set
    End Property
    Public Property Formelzeichen() As String
        Get
            Return m_Formelzeichen
        End Get
        Set(ByVal Value As String)
            m_Formelzeichen = Value
        End Set
    End Property
    Public Property Wert() As String
        Get
            Return m_Wert
        End Get
        Set(ByVal Value As String)
            m_Wert = Value
        End Set
    End Property
    Public Property Wert_Referenz() As String
        Get
            Return m_Wert_Referenz
        End Get
        Set(ByVal Value As String)
            m_Wert_Referenz = Value
        End Set
    End Property
End Class
'-------------------------------------------------------------------------
Public Class Class_Druck_Eingaben_Nutzungsrandbedingungen

    'Eigenschaften der Klasse definieren
    Private m_Bezeichnung As String                     'Bezeichnung der Variable
    Private m_Zeilenart As Integer                      'Zeilenart
    Private m_Einheit As String                         'Einheit
    Private m_Formelzeichen As String                   'Formelzeichen
    Private m_Wert As String                            'Wert der Variable
    ''' <summary>
    ''' Wert_2 to Wert_4 extend the single Wert of Class_Druck_Eingaben to four value columns of one
    ''' object. Nothing here checks them, so unused columns can hold empty strings or Nothing.
    ''' </summary>
    Private m_Wert_2 As String                          'Wert 2 der Variable
    Private m_Wert_3 As String                          'Wert 3 der Variable
    Private m_Wert_4 As String                          'Wert 4 der Variable

    ''' <summary>
    ''' The underscore continues the parameter list onto the next line. Callers supply eight
    ''' positional arguments, seven of them strings, so Wert, Wert_2, Wert_3 and Wert_4 must be
    ''' passed in exactly that order to land in the intended columns.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String, ByVal Zeilenart As Integer, ByVal Einheit As String, ByVal Formelzeichen As String, ByVal Wert As String, ByVal Wert_2 As String, _
                    ByVal Wert_3 As String, ByVal Wert_4 As String)
        m_Bezeichnung = Bezeichnung
        m_Zeilenart = Zeilenart
        m_Einheit = Einheit
        m_Formelzeichen = Formelzeichen
        m_Wert = Wert
        m_Wert_2 = Wert_2
        m_Wert_3 = Wert_3
        m_Wert_4 = Wert_4

    End Sub

    ''' <summary>
    ''' As in Class_Druck_Eingaben, the accessors below only read or replace their fields.
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            m_Bezeichnung = Value
        End Set
    End Property

    Public Property Zeilenart() As Integer
        Get
            Return m_Zeilenart
        End Get
        Set(ByVal Value As Integer)
            m_Zeilenart = Value
        End Set
    End Property

    Public Property Einheit() As String
        Get
            Return m_Einheit
        End Get
        Set(ByVal Value As String)
            m_Einheit = Value
        End Set
    End Property
    Public Property Formelzeichen() As String
        Get
            Return m_Formelzeichen
        End Get
        Set(ByVal Value As String)
            m_Formelzeichen = Value
        End Set
    End Property
    Public Property Wert() As String
        Get
            Return m_Wert
        End Get
        Set(ByVal Value As String)
            m_Wert = Value
        End Set
    End Property
    ''' <summary>
    ''' Each of Wert_2 to Wert_4 has its own field, so setting one never alters Wert or the others.
    ''' </summary>
    Public Property Wert_2() As String
        Get
            Return m_Wert_2
        End Get
        Set(ByVal Value As String)
            m_Wert_2 = Value
        End Set
    End Property
    Public Property Wert_3() As String
        Get
            Return m_Wert_3
        End Get
        Set(ByVal Value As String)
            m_Wert_3 = Value
        End Set
    End Property
    Public Property Wert_4() As String
        Get
            Return m_Wert_4
        End Get
        Set(ByVal Value As String)
            m_Wert_4 = Value
        End Set
    End Property

End Class

Public Class Class_Druck_Ergebnisse_Teil2

    'Eigenschaften der Klasse definieren
    Private m_Bezeichnung As String                     'Bezeichnung der Variable
    ''' <summary>
    ''' Only 0 and 1 are described, yet any integer is accepted and stored unchanged.
    ''' </summary>
    Private m_Ueberschrift As Integer                   '1=nur Überschrift; 0 = keine Überschrift
    Private m_Einheit As String                         'Einheit
    Private m_Januar As String                          'Januar
    Private m_Februar As String                         'Februar
    Private m_Maerz As String                           'März
    Private m_April As String                           'April
    Private m_Mai As String                             'Mai
    Private m_Juni As String                            'Juni
    Private m_Juli As String                            'Juli
    Private m_August As String                          'August
    Private m_September As String                       'September
    Private m_Oktober As String                         'Oktober
    Private m_November As String                        'November
    Private m_Dezember As String                        'Dezember
    ''' <summary>
    ''' Jahr is declared last among the fields but is the fourth constructor parameter.
    ''' </summary>
    Private m_Jahr As String                            'Jahr

    ''' <summary>
    ''' Parameter order differs from field order because Jahr comes right after Einheit and before
    ''' Januar. Passing Bezeichnung, 0 and Einheit, then twelve monthly values and finally a year
    ''' value, shifts every column: the January value ends up in Jahr, the February value in Januar,
    ''' and the year value in Dezember.
    ''' </summary>
    Public Sub New(Byval Bezeichnung As String, Byval Ueberschrift As Integer, Byval Einheit As String, Byval Jahr As String, Byval Januar As String, Byval Februar As String, Byval Maerz As String, Byval April As String, Byval Mai As String, Byval Juni As String, Byval Juli As String, Byval August As String, Byval September As String, Byval Oktober As String, Byval November As String, Byval Dezember As String)
        m_Bezeichnung = Bezeichnung
        m_Ueberschrift = Ueberschrift
        m_Einheit = Einheit
        ' These assignments follow parameter order, not declaration order. Their order has no
        ' effect, since each one targets a different field.
        m_Jahr = Jahr
        m_Januar = Januar
        m_Februar = Februar
        m_Maerz = Maerz
        m_April = April
        m_Mai = Mai
        m_Juni = Juni
        m_Juli = Juli
        m_August = August
        m_September = September
        m_Oktober = Oktober
        m_November = November
        m_Dezember = Dezember
    End Sub

    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(Byval Value As String)
            m_Bezeichnung = Value
        End Set
    End Property

    ''' <summary>
    ''' Any reader that honours the 1/0 meaning has to test this value itself. The class does not
    ''' blank the month columns or Einheit for heading rows.
    ''' </summary>
    Public Property Ueberschrift() As Integer
        Get
            Return m_Ueberschrift
        End Get
        Set(Byval Value As Integer)
            m_Ueberschrift = Value
        End Set
    End Property

    Public Property Einheit() As String
        Get
            Return m_Einheit
        End Get
        Set(Byval Value As String)
            m_Einheit = Value
        End Set
    End Property

    ''' <summary>
    ''' The month properties are independent strings, and nothing links them to Jahr. No year total
    ''' is computed from the months here, and changing a month leaves Jahr as it was.
    ''' </summary>
    Public Property Januar() As String
        Get
            Return m_Januar
        End Get
        Set(Byval Value As String)
            m_Januar = Value
        End Set
    End Property
    Public Property Februar() As String
        Get
            Return m_Februar
        End Get
        Set(Byval Value As String)
            m_Februar = Value
        End Set
    End Property
    Public Property Maerz() As String
        Get
            Return m_Maerz
        End Get
        Set(Byval Value As String)
            m_Maerz = Value
        End Set
    End Property
    Public Property April() As String
        Get
            Return m_April
        End Get
        Set(Byval Value As String)
            m_April = Value
        End Set
    End Property
    Public Property Mai() As String
        Get
            Return m_Mai
        End Get
        Set(Byval Value As String)
            m_Mai = Value
        End Set
    End Property
    Public Property Juni() As String
        Get
            Return m_Juni
        End Get
        Set(Byval Value As String)
            m_Juni = Value
        End Set
    End Property
    Public Property Juli() As String
        Get
            Return m_Juli
        End Get
        Set(Byval Value As String)
            m_Juli = Value
        End Set
    End Property
    Public Property August() As String
        Get
            Return m_August
        End Get
        Set(Byval Value As String)
            m_August = Value
        End Set
    End Property
    Public Property September() As String
        Get
            Return m_September
        End Get
        Set(Byval Value As String)
            m_September = Value
        End Set
    End Property
    Public Property Oktober() As String
        Get
            Return m_Oktober
        End Get
        Set(Byval Value As String)
            m_Oktober = Value
        End Set
    End Property
    Public Property November() As String
        Get
            Return m_November
        End Get
        Set(Byval Value As String)
            m_November = Value
        End Set
    End Property
    Public Property Dezember() As String
        Get
            Return m_Dezember
        End Get
        Set(Byval Value As String)
            m_Dezember = Value
        End Set
    End Property
    Public Property Jahr() As String
        Get
            Return m_Jahr
        End Get
        Set(Byval Value As String)
            m_Jahr = Value
        End Set
    End Property
End Class

'---------------------------------------------------------------------------


Public Class Class_Druck_Materialliste

    'Eigenschaften der Klasse definieren
    Private m_Nr As String                              'Nr
    Private m_Bezeichnung As String                     'Bezeichnung
    Private m_Lambda As String                          'Lamda
    Private m_Dicke As String                           'Dicke
    Private m_Dichte As String                          'Dichte
    Private m_C As String                               'C
    Private m_Diffussionswiderstand As String           'Diffussionswiderstand
    ''' <summary>
    ''' Every material column is a string, including those that look numeric. Values arrive already
    ''' formatted and are never used in arithmetic here.
    ''' </summary>
    Private m_R As String                               'R

    ''' <summary>
    ''' There are eight string parameters, in the order Nr, Bezeichnung, Lambda, Dicke, Dichte, C,
    ''' Diffussionswiderstand, R. Because all share one type, the compiler does not catch two
    ''' columns passed in the wrong order.
    ''' </summary>
    Public Sub New(ByVal Nr As String, ByVal Bezeichnung As String, ByVal Lambda As String, ByVal Dicke As String, ByVal Dichte As String, ByVal C As String, _
                   ByVal Diffussionswiderstand As String, ByVal R As String)
        ' VB identifiers are case-insensitive, so m_nr here refers to the field m_Nr declared
        ' above.
        m_nr = Nr
        m_Bezeichnung = Bezeichnung
        m_Lambda = Lambda
        m_Dicke = Dicke
        m_Dichte = Dichte
        m_C = C
        m_Diffussionswiderstand = Diffussionswiderstand
        m_R = R
    End Sub

    ''' <summary>
    ''' Nr is held as text, so no numbering is generated or checked. Duplicate or empty numbers are
    ''' stored as given.
    ''' </summary>
    Public Property Nr() As String
        Get
            Return m_Nr
        End Get
        Set(ByVal Value As String)
            m_Nr = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            m_Bezeichnung = Value
        End Set
    End Property
    Public Property Lambda() As String
        Get
            Return m_Lambda
        End Get
        Set(ByVal Value As String)
            m_Lambda = Value
        End Set
    End Property
    Public Property Dicke() As String
        Get
            Return m_Dicke
        End Get
        Set(ByVal Value As String)
            m_Dicke = Value
        End Set
    End Property
    Public Property Dichte() As String
        Get
            Return m_Dichte
        End Get
        Set(ByVal Value As String)
            m_Dichte = Value
        End Set
    End Property
    Public Property C() As String
        Get
            Return m_C
        End Get
        Set(ByVal Value As String)
            m_C = Value
        End Set
    End Property
    Public Property Diffussionswiderstand() As String
        Get
            Return m_Diffussionswiderstand
        End Get
        Set(ByVal Value As String)
            m_Diffussionswiderstand = Value
        End Set
    End Property
    ''' <summary>
    ''' Like every property in this class, R has no logic beyond its field, so a value of Nothing
    ''' set here is returned as Nothing.
    ''' </summary>
    Public Property R() As String
        Get
            Return m_R
        End Get
        Set(ByVal Value As String)
            m_R = Value
        End Set
    End Property

End Class
