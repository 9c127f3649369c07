''' <summary>
''' Six independent data holders, one per kind of record: Keller, Abseite, Raum, Wintergarten, TWD
''' and Fenster. Each one receives all its values positionally in a constructor and returns them
''' through read/write properties that store and return values unchanged, without checking or
''' computing anything. The classes do not reference each other, but Keller, Abseite, Raum and
''' Fenster share a pattern of two constructors, one with Zone_Lang and one without. In the
''' constructor without Zone_Lang, that field stays Nothing until its setter is called. The text
''' fields ending in _Formel are kept apart from their matching Single values, so keeping each pair
''' consistent is left to the caller. No call order is required beyond constructing first.
''' </summary>
Public Class Class_Druck_Bauteile_Keller
    Private m_Bezeichnung As String
    ''' <summary>
    ''' This and the following text fields are stored exactly as passed, with no parsing, trimming
    ''' or null check. Nothing links m_Flaeche_Formel to m_Flaeche, so a caller that changes one
    ''' must update the other itself.
    ''' </summary>
    Private m_Flaeche_Formel As String
    Private m_Bauteilaufbau As String
    Private m_Nutzungsart As String
    Private m_Bauteilverfahren_Text As String
    ''' <summary>
    ''' The Ist and Soll values here are Strings, separate from the Single m_UWert and
    ''' m_UWert_Referenz below. The class never converts or compares them, so any formatting the
    ''' caller applied is kept as it is.
    ''' </summary>
    Private m_Bauteilverfahren_UWert_Ist As String
    Private m_Bauteilverfahren_UWert_Soll As String
    Private m_Bauteilverfahren_Bewertung As String
    Private m_Mindestwaermeschutz_RWert_Ist As String
    Private m_Mindestwaermeschutz_RWert_Soll As String
    Private m_Mindestwaermeschutz_Bewertung As String
    ''' <summary>
    ''' Within this class, only the 21-parameter constructor and the Zone_Lang setter assign this
    ''' field. After the 20-parameter constructor it keeps its default of Nothing.
    ''' </summary>
    Private m_Zone_Lang As String
    ''' <summary>
    ''' These two formula strings pair with m_Bodenplattenmass_Flaeche and m_Bodenplattenmass_Umfang
    ''' below, and neither side of a pair is recomputed from the other.
    ''' </summary>
    Private m_Bodenplattenmass_Flaeche_Formel As String
    Private m_Bodenplattenmass_Umfang_Formel As String
    ''' <summary>
    ''' Because this is held as a Single, whole numbers are exact only up to 16,777,216. For
    ''' example, 16,777,217 is stored as 16,777,216.
    ''' </summary>
    Private m_Nummer As Single
    Private m_Flaeche As Single
    Private m_UWert As Single
    Private m_UWert_Referenz As Single
    Private m_Fx As Single
    Private m_Bodenplattenmass_Flaeche As Single
    Private m_Bodenplattenmass_Umfang As Single

    ''' <summary>
    ''' Takes 13 Strings and then 7 Singles, matched purely by position. Neighbouring parameters
    ''' share a type, so passing two of them in swapped order compiles and puts the values into the
    ''' wrong fields. This overload has no Zone_Lang parameter.
    ''' </summary>
    Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String, Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String, Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String, Mindestwaermeschutz_Bewertung As String, Bodenplattenmass_Flaeche_Formel As String, Bodenplattenmass_Umfang_Formel As String, Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, Fx As Single, Bodenplattenmass_Flaeche As Single, Bodenplattenmass_Umfang As Single)
        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        m_Bodenplattenmass_Flaeche_Formel = Bodenplattenmass_Flaeche_Formel
        m_Bodenplattenmass_Umfang_Formel = Bodenplattenmass_Umfang_Formel
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx
        m_Bodenplattenmass_Flaeche = Bodenplattenmass_Flaeche
        m_Bodenplattenmass_Umfang = Bodenplattenmass_Umfang
    End Sub

    ''' <summary>
    ''' Has 21 parameters, the same as the shorter overload plus Zone_Lang between
    ''' Mindestwaermeschutz_Bewertung and Bodenplattenmass_Flaeche_Formel. All three are Strings, so
    ''' a zone passed one place off lands in a neighbouring text field without any error.
    ''' </summary>
    Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String, Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String, Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String, Mindestwaermeschutz_Bewertung As String, Zone_Lang As String, Bodenplattenmass_Flaeche_Formel As String, Bodenplattenmass_Umfang_Formel As String, Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, Fx As Single, Bodenplattenmass_Flaeche As Single, Bodenplattenmass_Umfang As Single)
        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        ' This assignment is the only difference from the 20-parameter overload. Setting Zone_Lang
        ' later on an object built by that overload gives the same state.
        m_Zone_Lang = Zone_Lang
        m_Bodenplattenmass_Flaeche_Formel = Bodenplattenmass_Flaeche_Formel
        m_Bodenplattenmass_Umfang_Formel = Bodenplattenmass_Umfang_Formel
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx
        m_Bodenplattenmass_Flaeche = Bodenplattenmass_Flaeche
        m_Bodenplattenmass_Umfang = Bodenplattenmass_Umfang
    End Sub

    ''' <summary>
    ''' Like every property in this class, this is a plain pass-through: the setter stores the value
    ''' unchanged, including Nothing or an empty string, and the getter returns it.
    ''' </summary>
    Public Property Bezeichnung As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property

    Public Property Flaeche_Formel As String
        Set(value As String)
            m_Flaeche_Formel = value
        End Set
        Get
            Return m_Flaeche_Formel
        End Get
    End Property

    Public Property Bauteilaufbau As String
        Set(value As String)
            m_Bauteilaufbau = value
        End Set
        Get
            Return m_Bauteilaufbau
        End Get
    End Property

    Public Property Nutzungsart As String
        Set(value As String)
            m_Nutzungsart = value
        End Set
        Get
            Return m_Nutzungsart
        End Get
    End Property

    Public Property Bauteilverfahren_Text As String
        Set(value As String)
            m_Bauteilverfahren_Text = value
        End Set
        Get
            Return m_Bauteilverfahren_Text
        End Get
    End Property

    Public Property Bauteilverfahren_UWert_Ist As String
        Set(value As String)
            m_Bauteilverfahren_UWert_Ist = value
        End Set
        Get
            Return m_Bauteilverfahren_UWert_Ist
        End Get
    End Property

    Public Property Bauteilverfahren_UWert_Soll As String
        Set(value As String)
            m_Bauteilverfahren_UWert_Soll = value
        End Set
        Get
            Return m_Bauteilverfahren_UWert_Soll
        End Get
    End Property

    Public Property Bauteilverfahren_Bewertung As String
        Set(value As String)
            m_Bauteilverfahren_Bewertung = value
        End Set
        Get
            Return m_Bauteilverfahren_Bewertung
        End Get
    End Property

    Public Property Mindestwaermeschutz_RWert_Ist As String
        Set(value As String)
            m_Mindestwaermeschutz_RWert_Ist = value
        End Set
        Get
            Return m_Mindestwaermeschutz_RWert_Ist
        End Get
    End Property

    Public Property Mindestwaermeschutz_RWert_Soll As String
        Set(value As String)
            m_Mindestwaermeschutz_RWert_Soll = value
        End Set
        Get
            Return m_Mindestwaermeschutz_RWert_Soll
        End Get
    End Property

    Public Property Mindestwaermeschutz_Bewertung As String
        Set(value As String)
            m_Mindestwaermeschutz_Bewertung = value
        End Set
        Get
            Return m_Mindestwaermeschutz_Bewertung
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing for an object built with the 20-parameter constructor unless this setter has
    ''' been called since.
    ''' </summary>
    Public Property Zone_Lang As String
        Set(value As String)
            m_Zone_Lang = value
        End Set
        Get
            Return m_Zone_Lang
        End Get
    End Property


    Public Property Bodenplattenmass_Flaeche_Formel As String
        Set(value As String)
            m_Bodenplattenmass_Flaeche_Formel = value
        End Set
        Get
            Return m_Bodenplattenmass_Flaeche_Formel
        End Get
    End Property

    Public Property Bodenplattenmass_Umfang_Formel As String
        Set(value As String)
            m_Bodenplattenmass_Umfang_Formel = value
        End Set
        Get
            Return m_Bodenplattenmass_Umfang_Formel
        End Get
    End Property

    ''' <summary>
    ''' Same Single precision limit as the field: whole values above 16,777,216 come back rounded to
    ''' a representable Single.
    ''' </summary>
    Public Property Nummer As Single
        Set(value As Single)
            m_Nummer = value
        End Set
        Get
            Return m_Nummer
        End Get
    End Property

    ''' <summary>
    ''' Setting this leaves Flaeche_Formel untouched, so the stored formula and the stored number
    ''' can disagree after a change.
    ''' </summary>
    Public Property Flaeche As Single
        Set(value As Single)
            m_Flaeche = value
        End Set
        Get
            Return m_Flaeche
        End Get
    End Property

    ''' <summary>
    ''' Independent of the text Bauteilverfahren_UWert_Ist; changing either one leaves the other as
    ''' it was.
    ''' </summary>
    Public Property UWert As Single
        Set(value As Single)
            m_UWert = value
        End Set
        Get
            Return m_UWert
        End Get
    End Property

    Public Property UWert_Referenz As Single
        Set(value As Single)
            m_UWert_Referenz = value
        End Set
        Get
            Return m_UWert_Referenz
        End Get
    End Property

    Public Property Fx As Single
        Set(value As Single)
            m_Fx = value
        End Set
        Get
            Return m_Fx
        End Get
    End Property

    ''' <summary>
    ''' Kept separately from Bodenplattenmass_Flaeche_Formel; nothing here recalculates the number
    ''' from the formula text.
    ''' </summary>
    Public Property Bodenplattenmass_Flaeche As Single
        Set(value As Single)
            m_Bodenplattenmass_Flaeche = value
        End Set
        Get
            Return m_Bodenplattenmass_Flaeche
        End Get
    End Property

    Public Property Bodenplattenmass_Umfang As Single
        Set(value As Single)
            m_Bodenplattenmass_Umfang = value
        End Set
        Get
            Return m_Bodenplattenmass_Umfang
        End Get
    End Property
End Class

''' <summary>
''' Carries the same fields as Class_Druck_Bauteile_Keller except the two Bodenplattenmass formula
''' and number pairs. Otherwise it follows the same pattern, with one constructor without a zone and
''' one with Zone_Lang.
''' </summary>
Public Class Class_Druck_Bauteile_Abseite
    Private m_Bezeichnung As String
    Private m_Flaeche_Formel As String
    Private m_Bauteilaufbau As String
    Private m_Nutzungsart As String
    ''' <summary>
    ''' The Bauteilverfahren and Mindestwaermeschutz values are Strings, apart from the Single
    ''' m_UWert and m_UWert_Referenz, and no conversion happens between them here.
    ''' </summary>
    Private m_Bauteilverfahren_Text As String
    Private m_Bauteilverfahren_UWert_Ist As String
    Private m_Bauteilverfahren_UWert_Soll As String
    Private m_Bauteilverfahren_Bewertung As String
    Private m_Mindestwaermeschutz_RWert_Ist As String
    Private m_Mindestwaermeschutz_RWert_Soll As String
    Private m_Mindestwaermeschutz_Bewertung As String
    ''' <summary>
    ''' Stays Nothing after the 16-parameter constructor until the Zone_Lang setter assigns it.
    ''' </summary>
    Private m_Zone_Lang As String
    Private m_Nummer As Single
    Private m_Flaeche As Single
    Private m_UWert As Single
    Private m_UWert_Referenz As Single
    Private m_Fx As Single

    ''' <summary>
    ''' Takes 11 Strings then 5 Singles by position, with no Zone_Lang. Adjacent Singles such as
    ''' UWert and UWert_Referenz can be swapped at the call site without a compile error.
    ''' </summary>
    Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String, Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String, Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String, Mindestwaermeschutz_Bewertung As String, Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, Fx As Single)
        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx
    End Sub

    ''' <summary>
    ''' Has 17 parameters, with Zone_Lang inserted as the twelfth, right after
    ''' Mindestwaermeschutz_Bewertung and before Nummer. Apart from that it matches the shorter
    ''' overload field for field.
    ''' </summary>
    Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String, Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String, Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String, Mindestwaermeschutz_Bewertung As String, Zone_Lang As String, Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, Fx As Single)
        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        m_Zone_Lang = Zone_Lang
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx
    End Sub

    ''' <summary>
    ''' Each property in this class only stores and returns its field; no value is checked or
    ''' derived.
    ''' </summary>
    Public Property Bezeichnung As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property

    Public Property Flaeche_Formel As String
        Set(value As String)
            m_Flaeche_Formel = value
        End Set
        Get
            Return m_Flaeche_Formel
        End Get
    End Property

    Public Property Bauteilaufbau As String
        Set(value As String)
            m_Bauteilaufbau = value
        End Set
        Get
            Return m_Bauteilaufbau
        End Get
    End Property

    Public Property Nutzungsart As String
        Set(value As String)
            m_Nutzungsart = value
        End Set
        Get
            Return m_Nutzungsart
        End Get
    End Property

    Public Property Bauteilverfahren_Text As String
        Set(value As String)
            m_Bauteilverfahren_Text = value
        End Set
        Get
            Return m_Bauteilverfahren_Text
        End Get
    End Property

    Public Property Bauteilverfahren_UWert_Ist As String
        Set(value As String)
            m_Bauteilverfahren_UWert_Ist = value
        End Set
        Get
            Return m_Bauteilverfahren_UWert_Ist
        End Get
    End Property

    Public Property Bauteilverfahren_UWert_Soll As String
        Set(value As String)
            m_Bauteilverfahren_UWert_Soll = value
        End Set
        Get
            Return m_Bauteilverfahren_UWert_Soll
        End Get
    End Property

    Public Property Bauteilverfahren_Bewertung As String
        Set(value As String)
            m_Bauteilverfahren_Bewertung = value
        End Set
        Get
            Return m_Bauteilverfahren_Bewertung
        End Get
    End Property

    Public Property Mindestwaermeschutz_RWert_Ist As String
        Set(value As String)
            m_Mindestwaermeschutz_RWert_Ist = value
        End Set
        Get
            Return m_Mindestwaermeschutz_RWert_Ist
        End Get
    End Property

    Public Property Mindestwaermeschutz_RWert_Soll As String
        Set(value As String)
            m_Mindestwaermeschutz_RWert_Soll = value
        End Set
        Get
            Return m_Mindestwaermeschutz_RWert_Soll
        End Get
    End Property

    Public Property Mindestwaermeschutz_Bewertung As String
        Set(value As String)
            m_Mindestwaermeschutz_Bewertung = value
        End Set
        Get
            Return m_Mindestwaermeschutz_Bewertung
        End Get
    End Property

    ''' <summary>
    ''' Gives the same result whether the zone came from the 17-parameter constructor or from this
    ''' setter. If neither assigned it, it returns Nothing.
    ''' </summary>
    Public Property Zone_Lang As String
        Set(value As String)
            m_Zone_Lang = value
        End Set
        Get
            Return m_Zone_Lang
        End Get
    End Property

    ''' <summary>
    ''' Held as a Single, so whole numbers above 16,777,216 are not kept exactly.
    ''' </summary>
    Public Property Nummer As Single
        Set(value As Single)
            m_Nummer = value
        End Set
        Get
            Return m_Nummer
        End Get
    End Property

    Public Property Flaeche As Single
        Set(value As Single)
            m_Flaeche = value
        End Set
        Get
            Return m_Flaeche
        End Get
    End Property

    Public Property UWert As Single
        Set(value As Single)
            m_UWert = value
        End Set
        Get
            Return m_UWert
        End Get
    End Property

    ''' <summary>
    ''' Stored beside UWert without any comparison; judging one against the other is left to
    ''' whatever code reads both.
    ''' </summary>
    Public Property UWert_Referenz As Single
        Set(value As Single)
            m_UWert_Referenz = value
        End Set
        Get
            Return m_UWert_Referenz
        End Get
    End Property

    Public Property Fx As Single
        Set(value As Single)
            m_Fx = value
        End Set
        Get
            Return m_Fx
        End Get
    End Property
End Class

''' <summary>
''' Room record with no U-value or assessment text. It holds a Bezeichnung, five formula strings and
''' their five Single figures, plus Nummer and an optional Zone_Lang.
''' </summary>
Public Class Class_Druck_Bauteile_Raum
    Private m_Bezeichnung As String
    Private m_Bruttoflaeche_Formel As String
    Private m_Nettoflaeche_Formel As String
    ''' <summary>
    ''' The field order here is not the constructor's parameter order; see the constructors below
    ''' before adding or reordering parameters.
    ''' </summary>
    Private m_Nutzflaeche_Formel As String
    Private m_Lueftungsvolumen_Formel As String
    Private m_Bruttovolumen_Formel As String
    Private m_Zone_Lang As String
    Private m_Nummer As Single
    Private m_Bruttoflaeche As Single
    Private m_Nettoflaeche As Single
    Private m_Nutzflaeche As Single
    Private m_Lueftungsvolumen As Single
    Private m_Bruttovolumen As Single

    ''' <summary>
    ''' The parameter order differs from the field order. After Nettoflaeche_Formel come
    ''' Lueftungsvolumen_Formel and Bruttovolumen_Formel, and only then Nutzflaeche_Formel. The
    ''' Singles follow the same order: Bruttoflaeche, Nettoflaeche, Lueftungsvolumen, Bruttovolumen,
    ''' Nutzflaeche. A call written in field order compiles and stores the Nutzflaeche values as
    ''' Lueftungsvolumen.
    ''' </summary>
    Sub New(Bezeichnung As String, Bruttoflaeche_Formel As String, Nettoflaeche_Formel As String, Lueftungsvolumen_Formel As String, Bruttovolumen_Formel As String, Nutzflaeche_Formel As String, Nummer As Single, Bruttoflaeche As Single, Nettoflaeche As Single, Lueftungsvolumen As Single, Bruttovolumen As Single, Nutzflaeche As Single)
        m_Bezeichnung = Bezeichnung
        m_Bruttoflaeche_Formel = Bruttoflaeche_Formel
        m_Nettoflaeche_Formel = Nettoflaeche_Formel
        ' Assignments go by name, so the out-of-order Nutzflaeche_Formel parameter still reaches
        ' its own field; only the call site has to respect the parameter order.
        m_Nutzflaeche_Formel = Nutzflaeche_Formel
        m_Lueftungsvolumen_Formel = Lueftungsvolumen_Formel
        m_Bruttovolumen_Formel = Bruttovolumen_Formel
        m_Nummer = Nummer
        m_Bruttoflaeche = Bruttoflaeche
        m_Nettoflaeche = Nettoflaeche
        m_Nutzflaeche = Nutzflaeche
        m_Lueftungsvolumen = Lueftungsvolumen
        m_Bruttovolumen = Bruttovolumen
    End Sub

    ''' <summary>
    ''' Has 13 parameters, like the 12-parameter overload, but with Zone_Lang as the last String,
    ''' right after Nutzflaeche_Formel and before Nummer. Objects from the other overload keep
    ''' Zone_Lang as Nothing.
    ''' </summary>
    Sub New(Bezeichnung As String, Bruttoflaeche_Formel As String, Nettoflaeche_Formel As String, Lueftungsvolumen_Formel As String, Bruttovolumen_Formel As String, Nutzflaeche_Formel As String, Zone_Lang As String, Nummer As Single, Bruttoflaeche As Single, Nettoflaeche As Single, Lueftungsvolumen As Single, Bruttovolumen As Single, Nutzflaeche As Single)
        m_Bezeichnung = Bezeichnung
        m_Bruttoflaeche_Formel = Bruttoflaeche_Formel
        m_Nettoflaeche_Formel = Nettoflaeche_Formel
        m_Nutzflaeche_Formel = Nutzflaeche_Formel
        m_Lueftungsvolumen_Formel = Lueftungsvolumen_Formel
        m_Bruttovolumen_Formel = Bruttovolumen_Formel
        m_Zone_Lang = Zone_Lang
        m_Nummer = Nummer
        m_Bruttoflaeche = Bruttoflaeche
        m_Nettoflaeche = Nettoflaeche
        m_Nutzflaeche = Nutzflaeche
        m_Lueftungsvolumen = Lueftungsvolumen
        m_Bruttovolumen = Bruttovolumen
    End Sub

    ''' <summary>
    ''' Every property in this class is a pass-through with no validation, so values set after
    ''' construction replace the constructor's values directly.
    ''' </summary>
    Public Property Bezeichnung As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property

    Public Property Bruttoflaeche_Formel As String
        Set(value As String)
            m_Bruttoflaeche_Formel = value
        End Set
        Get
            Return m_Bruttoflaeche_Formel
        End Get
    End Property

    Public Property Nettoflaeche_Formel As String
        Set(value As String)
            m_Nettoflaeche_Formel = value
        End Set
        Get
            Return m_Nettoflaeche_Formel
        End Get
    End Property


    Public Property Nutzflaeche_Formel As String
        Set(value As String)
            m_Nutzflaeche_Formel = value
        End Set
        Get
            Return m_Nutzflaeche_Formel
        End Get
    End Property

    Public Property Lueftungsvolumen_Formel As String
        Set(value As String)
            m_Lueftungsvolumen_Formel = value
        End Set
        Get
            Return m_Lueftungsvolumen_Formel
        End Get
    End Property

    Public Property Bruttovolumen_Formel As String
        Set(value As String)
            m_Bruttovolumen_Formel = value
        End Set
        Get
            Return m_Bruttovolumen_Formel
        End Get
    End Property

    ''' <summary>
    ''' Assigning this on an object from the 12-parameter constructor makes it equal to one built
    ''' with the 13-parameter overload.
    ''' </summary>
    Public Property Zone_Lang As String
        Set(value As String)
            m_Zone_Lang = value
        End Set
        Get
            Return m_Zone_Lang
        End Get
    End Property

    Public Property Nummer As Single
        Set(value As Single)
            m_Nummer = value
        End Set
        Get
            Return m_Nummer
        End Get
    End Property

    ''' <summary>
    ''' No relation between Bruttoflaeche and Nettoflaeche is enforced; a net area larger than the
    ''' gross area is stored as given.
    ''' </summary>
    Public Property Bruttoflaeche As Single
        Set(value As Single)
            m_Bruttoflaeche = value
        End Set
        Get
            Return m_Bruttoflaeche
        End Get
    End Property

    Public Property Nettoflaeche As Single
        Set(value As Single)
            m_Nettoflaeche = value
        End Set
        Get
            Return m_Nettoflaeche
        End Get
    End Property

    Public Property Nutzflaeche As Single
        Set(value As Single)
            m_Nutzflaeche = value
        End Set
        Get
            Return m_Nutzflaeche
        End Get
    End Property

    ''' <summary>
    ''' Stored independently of Lueftungsvolumen_Formel; editing one does not refresh the other.
    ''' </summary>
    Public Property Lueftungsvolumen As Single
        Set(value As Single)
            m_Lueftungsvolumen = value
        End Set
        Get
            Return m_Lueftungsvolumen
        End Get
    End Property

    Public Property Bruttovolumen As Single
        Set(value As Single)
            m_Bruttovolumen = value
        End Set
        Get
            Return m_Bruttovolumen
        End Get
    End Property
End Class

''' <summary>
''' Carries only a Bezeichnung, with no zone, number or formula fields, and has a single
''' constructor.
''' </summary>
Public Class Class_Druck_Bauteile_Wintergarten
    Private m_Bezeichnung As String

    Sub New(Bezeichnung As String)
        m_Bezeichnung = Bezeichnung
    End Sub

    Public Property Bezeichnung As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property
End Class

''' <summary>
''' Holds a Bezeichnung, an area with its formula text, a Himmelsrichtung string and the Singles
''' Nummer, Flaeche, UWert, UeWert and FX. It has one constructor and no Zone_Lang field.
''' </summary>
Public Class Class_Druck_Bauteile_TWD
    Private m_Bezeichnung As String
    Private m_Flaeche_Formel As String
    Private m_Himmelsrichtung As String
    Private m_Nummer As Single
    Private m_Flaeche As Single
    Private m_UWert As Single
    ''' <summary>
    ''' Kept apart from m_UWert; the class never derives either from the other.
    ''' </summary>
    Private m_UeWert As Single
    ''' <summary>
    ''' Spelled FX here but Fx in the other classes. Visual Basic ignores case in identifiers, so
    ''' code that reads .Fx also compiles against this class.
    ''' </summary>
    Private m_FX As Single

    ''' <summary>
    ''' Takes eight positional arguments, three Strings then five Singles. UWert and UeWert are
    ''' adjacent Singles, so passing them in swapped order compiles without notice.
    ''' </summary>
    Sub New(Bezeichnung As String, Flaeche_Formel As String, Himmelsrichtung As String, Nummer As Single, Flaeche As Single, UWert As Single, UeWert As Single, FX As Single)
        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Himmelsrichtung = Himmelsrichtung
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UeWert = UeWert
        m_FX = FX
    End Sub

    ''' <summary>
    ''' Every property in this class stores and returns its field unchanged.
    ''' </summary>
    Public Property Bezeichnung As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property

    Public Property Flaeche_Formel As String
        Set(value As String)
            m_Flaeche_Formel = value
        End Set
        Get
            Return m_Flaeche_Formel
        End Get
    End Property

    Public Property Himmelsrichtung As String
        Set(value As String)
            m_Himmelsrichtung = value
        End Set
        Get
            Return m_Himmelsrichtung
        End Get
    End Property

    Public Property Nummer As Single
        Set(value As Single)
            m_Nummer = value
        End Set
        Get
            Return m_Nummer
        End Get
    End Property

    ''' <summary>
    ''' Setting this leaves Flaeche_Formel as it was; the two stay consistent only if the caller
    ''' updates both.
    ''' </summary>
    Public Property Flaeche As Single
        Set(value As Single)
            m_Flaeche = value
        End Set
        Get
            Return m_Flaeche
        End Get
    End Property

    Public Property UWert As Single
        Set(value As Single)
            m_UWert = value
        End Set
        Get
            Return m_UWert
        End Get
    End Property

    Public Property UeWert As Single
        Set(value As Single)
            m_UeWert = value
        End Set
        Get
            Return m_UeWert
        End Get
    End Property

    ''' <summary>
    ''' Reachable as Fx as well, because Visual Basic compares identifiers without regard to case.
    ''' </summary>
    Public Property FX As Single
        Set(value As Single)
            m_FX = value
        End Set
        Get
            Return m_FX
        End Get
    End Property
End Class

''' <summary>
''' Unlike the Keller and Abseite classes, this one has no area formula, no Bauteilaufbau and no
''' Mindestwaermeschutz fields. It adds Himmelsrichtung and the Single pair GWert and
''' GWert_Referenz.
''' </summary>
Public Class Class_Druck_Bauteile_Fenster
    Private m_Bezeichnung As String
    Private m_Nutzungsart As String
    Private m_Himmelsrichtung As String
    Private m_Bauteilverfahren_Text As String
    Private m_Bauteilverfahren_UWert_Ist As String
    Private m_Bauteilverfahren_UWert_Soll As String
    Private m_Bauteilverfahren_Bewertung As String
    ''' <summary>
    ''' Remains Nothing after the 14-parameter constructor until the Zone_Lang setter is called.
    ''' </summary>
    Private m_Zone_Lang As String
    Private m_Nummer As Single
    Private m_Flaeche As Single
    Private m_UWert As Single
    Private m_UWert_Referenz As Single
    ''' <summary>
    ''' The GWert pair is stored without any check against each other or against the U-values.
    ''' </summary>
    Private m_GWert As Single
    Private m_GWert_Referenz As Single
    Private m_Fx As Single

    ''' <summary>
    ''' Takes 7 Strings then 7 Singles by position. The Singles run Nummer, Flaeche, UWert,
    ''' UWert_Referenz, GWert, GWert_Referenz, Fx, so swapping a U-value with a G-value compiles
    ''' unnoticed.
    ''' </summary>
    Sub New(Bezeichnung As String, Nutzungsart As String, Himmelsrichtung As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String, Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String, Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, GWert As Single, GWert_Referenz As Single, Fx As Single)
        m_Bezeichnung = Bezeichnung
        m_Nutzungsart = Nutzungsart
        m_Himmelsrichtung = Himmelsrichtung
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_GWert = GWert
        m_GWert_Referenz = GWert_Referenz
        m_Fx = Fx
    End Sub

    ''' <summary>
    ''' Has 15 parameters, with Zone_Lang placed after Bauteilverfahren_Bewertung as the last
    ''' String, immediately before Nummer; otherwise it is identical to the 14-parameter overload.
    ''' </summary>
    Sub New(Bezeichnung As String, Nutzungsart As String, Himmelsrichtung As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String, Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String, Zone_Lang As String, Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, GWert As Single, GWert_Referenz As Single, Fx As Single)
        m_Bezeichnung = Bezeichnung
        m_Nutzungsart = Nutzungsart
        m_Himmelsrichtung = Himmelsrichtung
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Zone_Lang = Zone_Lang
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_GWert = GWert
        m_GWert_Referenz = GWert_Referenz
        m_Fx = Fx
    End Sub

    ''' <summary>
    ''' Every property in this class is a direct pass-through with no validation or recalculation.
    ''' </summary>
    Public Property Bezeichnung As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property

    Public Property Nutzungsart As String
        Set(value As String)
            m_Nutzungsart = value
        End Set
        Get
            Return m_Nutzungsart
        End Get
    End Property

    Public Property Himmelsrichtung As String
        Set(value As String)
            m_Himmelsrichtung = value
        End Set
        Get
            Return m_Himmelsrichtung
        End Get
    End Property

    Public Property Bauteilverfahren_Text As String
        Set(value As String)
            m_Bauteilverfahren_Text = value
        End Set
        Get
            Return m_Bauteilverfahren_Text
        End Get
    End Property

    Public Property Bauteilverfahren_UWert_Ist As String
        Set(value As String)
            m_Bauteilverfahren_UWert_Ist = value
        End Set
        Get
            Return m_Bauteilverfahren_UWert_Ist
        End Get
    End Property

    Public Property Bauteilverfahren_UWert_Soll As String
        Set(value As String)
            m_Bauteilverfahren_UWert_Soll = value
        End Set
        Get
            Return m_Bauteilverfahren_UWert_Soll
        End Get
    End Property

    Public Property Bauteilverfahren_Bewertung As String
        Set(value As String)
            m_Bauteilverfahren_Bewertung = value
        End Set
        Get
            Return m_Bauteilverfahren_Bewertung
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing unless the zone was given to the 15-parameter constructor or set here
    ''' afterwards.
    ''' </summary>
    Public Property Zone_Lang As String
        Set(value As String)
            m_Zone_Lang = value
        End Set
        Get
            Return m_Zone_Lang
        End Get
    End Property

    ''' <summary>
    ''' Held as a Single, so whole numbers are exact only up to 16,777,216.
    ''' </summary>
    Public Property Nummer As Single
        Set(value As Single)
            m_Nummer = value
        End Set
        Get
            Return m_Nummer
        End Get
    End Property

    Public Property Flaeche As Single
        Set(value As Single)
            m_Flaeche = value
        End Set
        Get
            Return m_Flaeche
        End Get
    End Property

    Public Property UWert As Single
        Set(value As Single)
            m_UWert = value
        End Set
        Get
            Return m_UWert
        End Get
    End Property

    Public Property UWert_Referenz As Single
        Set(value As Single)
            m_UWert_Referenz = value
        End Set
        Get
            Return m_UWert_Referenz
        End Get
    End Property

    Public Property GWert As Single
        Set(value As Single)
            m_GWert = value
        End Set
        Get
            Return m_GWert
        End Get
    End Property

    ''' <summary>
    ''' Independent of GWert; setting either one leaves the other unchanged.
    ''' </summary>
    Public Property GWert_Referenz As Single
        Set(value As Single)
            m_GWert_Referenz = value
        End Set
        Get
            Return m_GWert_Referenz
        End Get
    End Property

    Public Property Fx As Single
        Set(value As Single)
            m_Fx = value
        End Set
        Get
            Return m_Fx
        End Get
    End Property
End Class
