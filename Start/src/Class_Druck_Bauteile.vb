''' <summary>
''' Four separate classes hold values only. Each one keeps a fixed set of String fields and Single
''' fields for one kind of component, plus a few fields of its own. No method computes, checks or
''' converts anything: each constructor copies its arguments into private fields, and each property
''' reads or replaces one field, so values go in from the caller and come back out unchanged. Every
''' class has two constructors that differ only by the Zone_Lang string, and objects built through
''' the shorter one keep Zone_Lang as Nothing until that property is set. Instances share no state,
''' and nothing links the String fields to the Single fields, so the code that fills them must keep
''' them consistent.
''' </summary>
Public Class Class_Druck_Bauteile_Wand

    ''' <summary>
    ''' This constructor has no zone argument, so m_Zone_Lang is never assigned and stays Nothing,
    ''' the default for a String field, until the Zone_Lang property is set. It takes thirteen
    ''' Strings followed by seven Singles and copies each into the field of the same name. Many
    ''' neighbouring parameters share a type, so two swapped positional arguments still compile and
    ''' land in the wrong fields. Named arguments avoid that.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String,
                   Himmelsrichtung As String, Opak As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String,
                   Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String,
                   Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String,
                   Mindestwaermeschutz_Bewertung As String,
                   Nummer As Single, Flaeche As Single, Abzugsflaeche As Single, UWert As Single, UWert_Referenz As Single,
                   Fx As Single, Neigung As Single)

        ' No argument is checked. A Nothing or empty string is stored as it is, so code that reads
        ' these properties later must handle Nothing itself.
        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Himmelsrichtung = Himmelsrichtung
        m_Opak = Opak
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        ' The actual and required values of the method check arrive as text and are kept as text,
        ' separate from the Single m_UWert. Neither one is derived from the other here, so a
        ' caller that changes one must update the other.
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        ' The three minimum-protection values are also stored only as text. No numeric comparison
        ' between the Ist and Soll strings happens in this class, so
        ' m_Mindestwaermeschutz_Bewertung is exactly whatever the caller passed.
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        ' Nummer is a Single, which represents every whole number only up to 16,777,216 (2^24).
        ' For example, 16,777,217 passed here is stored and read back as 16,777,216.
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        ' The deduction area is stored next to m_Flaeche and is never subtracted from it here. A
        ' caller that needs the net value computes it itself: with Flaeche 12.5 and Abzugsflaeche
        ' 2.0, that gives 10.5.
        m_Abzugsflaeche = Abzugsflaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx
        m_Neigung = Neigung

    End Sub
    ''' <summary>
    ''' This overload takes Zone_Lang as the fourteenth String, right after
    ''' Mindestwaermeschutz_Bewertung and before the Singles. It repeats every assignment instead of
    ''' calling the other constructor, so any field added to this class must be assigned in both
    ''' constructors, or one set of objects will leave it at its default.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String,
                   Himmelsrichtung As String, Opak As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String,
                   Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String,
                   Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String,
                   Mindestwaermeschutz_Bewertung As String, Zone_Lang As String,
                   Nummer As Single, Flaeche As Single, Abzugsflaeche As Single, UWert As Single, UWert_Referenz As Single,
                   Fx As Single, Neigung As Single)

        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Himmelsrichtung = Himmelsrichtung
        m_Opak = Opak
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        ' This is the only place construction sets m_Zone_Lang. After that, the property setter is
        ' the only way to change it.
        m_Zone_Lang = Zone_Lang
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_Abzugsflaeche = Abzugsflaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx
        m_Neigung = Neigung

    End Sub

    ''' <summary>
    ''' Every property below is a plain Get/Set over its own private field, with no validation, no
    ''' event and no change tracking. Setting a property after construction simply overwrites what
    ''' the constructor stored.
    ''' </summary>
    Private m_Bezeichnung As String
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
    End Property

    ''' <summary>
    ''' The formula is kept as text and never evaluated, so m_Flaeche is not checked against it. A
    ''' formula and an area that disagree are both stored as given.
    ''' </summary>
    Private m_Flaeche_Formel As String
    Public Property Flaeche_Formel() As String
        Get
            Return m_Flaeche_Formel
        End Get
        Set(ByVal value As String)
            m_Flaeche_Formel = value
        End Set
    End Property

    Private m_Bauteilaufbau As String
    Public Property Bauteilaufbau() As String
        Get
            Return m_Bauteilaufbau
        End Get
        Set(ByVal value As String)
            m_Bauteilaufbau = value
        End Set
    End Property

    Private m_Nutzungsart As String
    Public Property Nutzungsart() As String
        Get
            Return m_Nutzungsart
        End Get
        Set(ByVal value As String)
            m_Nutzungsart = value
        End Set
    End Property

    Private m_Himmelsrichtung As String
    Public Property Himmelsrichtung() As String
        Get
            Return m_Himmelsrichtung
        End Get
        Set(ByVal value As String)
            m_Himmelsrichtung = value
        End Set
    End Property

    ''' <summary>
    ''' Opak is a free String, and no fixed set of values is enforced. Any comparison against it
    ''' elsewhere depends on the exact text the caller supplied, including case.
    ''' </summary>
    Private m_Opak As String
    Public Property Opak() As String
        Get
            Return m_Opak
        End Get
        Set(ByVal value As String)
            m_Opak = value
        End Set
    End Property

    Private m_Bauteilverfahren_Text As String
    Public Property Bauteilverfahren_Text() As String
        Get
            Return m_Bauteilverfahren_Text
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_Text = value
        End Set
    End Property

    Private m_Bauteilverfahren_UWert_Ist As String
    Public Property Bauteilverfahren_UWert_Ist() As String
        Get
            Return m_Bauteilverfahren_UWert_Ist
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_UWert_Ist = value
        End Set
    End Property

    Private m_Bauteilverfahren_UWert_Soll As String
    Public Property Bauteilverfahren_UWert_Soll() As String
        Get
            Return m_Bauteilverfahren_UWert_Soll
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_UWert_Soll = value
        End Set
    End Property

    Private m_Bauteilverfahren_Bewertung As String
    Public Property Bauteilverfahren_Bewertung() As String
        Get
            Return m_Bauteilverfahren_Bewertung
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_Bewertung = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_RWert_Ist As String
    Public Property Mindestwaermeschutz_RWert_Ist() As String
        Get
            Return m_Mindestwaermeschutz_RWert_Ist
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_RWert_Ist = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_RWert_Soll As String
    Public Property Mindestwaermeschutz_RWert_Soll() As String
        Get
            Return m_Mindestwaermeschutz_RWert_Soll
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_RWert_Soll = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_Bewertung As String
    Public Property Mindestwaermeschutz_Bewertung() As String
        Get
            Return m_Mindestwaermeschutz_Bewertung
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_Bewertung = value
        End Set
    End Property

    ''' <summary>
    ''' m_Zone_Lang is Nothing for any object built through the constructor without a zone, unless
    ''' the property has been set since then.
    ''' </summary>
    Private m_Zone_Lang As String
    Public Property Zone_Lang() As String
        Get
            Return m_Zone_Lang
        End Get
        Set(ByVal value As String)
            m_Zone_Lang = value
        End Set
    End Property

    ''' <summary>
    ''' The property returns the Single exactly as stored, so the rounding described in the
    ''' constructor also applies to values set through this setter.
    ''' </summary>
    Private m_Nummer As Single
    Public Property Nummer() As Single
        Get
            Return m_Nummer
        End Get
        Set(ByVal value As Single)
            m_Nummer = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Single, including zero, negative values, NaN and infinity, because no
    ''' range check is made.
    ''' </summary>
    Private m_Flaeche As Single
    Public Property Flaeche() As Single
        Get
            Return m_Flaeche
        End Get
        Set(ByVal value As Single)
            m_Flaeche = value
        End Set
    End Property

    Private m_Abzugsflaeche As Single
    Public Property Abzugsflaeche() As Single
        Get
            Return m_Abzugsflaeche
        End Get
        Set(ByVal value As Single)
            m_Abzugsflaeche = value
        End Set
    End Property

    ''' <summary>
    ''' UWert and UWert_Referenz are two independent Singles. No comparison or ratio between them is
    ''' computed here, and the Bewertung strings are not derived from them.
    ''' </summary>
    Private m_UWert As Single
    Public Property UWert() As Single
        Get
            Return m_UWert
        End Get
        Set(ByVal value As Single)
            m_UWert = value
        End Set
    End Property

    Private m_UWert_Referenz As Single
    Public Property UWert_Referenz() As Single
        Get
            Return m_UWert_Referenz
        End Get
        Set(ByVal value As Single)
            m_UWert_Referenz = value
        End Set
    End Property

    ''' <summary>
    ''' Fx is stored and returned unchanged, with no range or default applied. An object built
    ''' without a meaningful value simply carries whatever Single the caller passed.
    ''' </summary>
    Private m_Fx As Single
    Public Property Fx() As Single
        Get
            Return m_Fx
        End Get
        Set(ByVal value As Single)
            m_Fx = value
        End Set
    End Property

    ''' <summary>
    ''' Neigung has no unit conversion and no range check, so a value such as 95 or -10 is kept
    ''' exactly as given.
    ''' </summary>
    Private m_Neigung As Single
    Public Property Neigung() As Single
        Get
            Return m_Neigung
        End Get
        Set(ByVal value As Single)
            m_Neigung = value
        End Set
    End Property

End Class

''' <summary>
''' This class follows the same pattern as the first class, with constructors that copy and
''' properties that read or write fields. It has no Himmelsrichtung, Opak, Abzugsflaeche or Neigung.
''' Instead it holds two formula strings and two Singles for Bodenplattenmass.
''' </summary>
Public Class Class_Druck_Bauteile_Sohle

    ''' <summary>
    ''' This constructor has no zone argument, so m_Zone_Lang stays Nothing. It takes thirteen
    ''' Strings (the last two are the Bodenplattenmass formulas) and then seven Singles (the last
    ''' two are the Bodenplattenmass values). Adjacent Strings and adjacent Singles can be swapped
    ''' without a compile error.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String,
                   Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String,
                   Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String,
                   Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String,
                   Mindestwaermeschutz_Bewertung As String, Bodenplattenmass_Flaeche_Formel As String,
                   Bodenplattenmass_Umfang_Formel As String,
                   Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, Fx As Single,
                   Bodenplattenmass_Flaeche As Single, Bodenplattenmass_Umfang As Single)

        ' Arguments are copied without checks, so Nothing stays Nothing.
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

        ' Both Bodenplattenmass formulas are stored as text and never evaluated. The numeric
        ' Bodenplattenmass values assigned below are not checked against them.
        m_Bodenplattenmass_Flaeche_Formel = Bodenplattenmass_Flaeche_Formel
        m_Bodenplattenmass_Umfang_Formel = Bodenplattenmass_Umfang_Formel


        ' Nummer is a Single here as well, so whole numbers above 16,777,216 may come back
        ' rounded.
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx
        ' The Bodenplattenmass area and perimeter are stored independently of m_Flaeche. No
        ' relation between the three values is enforced or computed here.
        m_Bodenplattenmass_Flaeche = Bodenplattenmass_Flaeche
        m_Bodenplattenmass_Umfang = Bodenplattenmass_Umfang
    End Sub

    ''' <summary>
    ''' In this overload, Zone_Lang is the twelfth String, placed before the two Bodenplattenmass
    ''' formula strings. In the wall and roof classes it is the last String instead. A positional
    ''' call that switches overloads must insert it at this exact position, or the zone and formula
    ''' texts end up in each other's fields.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String,
                Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String,
                Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String,
                Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String,
                Mindestwaermeschutz_Bewertung As String, Zone_Lang As String,
                Bodenplattenmass_Flaeche_Formel As String,
                Bodenplattenmass_Umfang_Formel As String,
                Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, Fx As Single,
                Bodenplattenmass_Flaeche As Single, Bodenplattenmass_Umfang As Single)

        ' The assignments repeat those of the other constructor. A field added to the class has to
        ' be assigned in both places.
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
        ' This is the only place construction sets m_Zone_Lang. The property setter below can
        ' still replace it later.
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
    ''' As in the first class, each property is a plain accessor over its field, with no validation
    ''' or notification.
    ''' </summary>
    Private m_Bezeichnung As String
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
    End Property

    ''' <summary>
    ''' The area formula is text that is never evaluated. m_Flaeche keeps whatever Single the caller
    ''' passed.
    ''' </summary>
    Private m_Flaeche_Formel As String
    Public Property Flaeche_Formel() As String
        Get
            Return m_Flaeche_Formel
        End Get
        Set(ByVal value As String)
            m_Flaeche_Formel = value
        End Set
    End Property

    Private m_Bauteilaufbau As String
    Public Property Bauteilaufbau() As String
        Get
            Return m_Bauteilaufbau
        End Get
        Set(ByVal value As String)
            m_Bauteilaufbau = value
        End Set
    End Property

    Private m_Nutzungsart As String
    Public Property Nutzungsart() As String
        Get
            Return m_Nutzungsart
        End Get
        Set(ByVal value As String)
            m_Nutzungsart = value
        End Set
    End Property

    Private m_Bauteilverfahren_Text As String
    Public Property Bauteilverfahren_Text() As String
        Get
            Return m_Bauteilverfahren_Text
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_Text = value
        End Set
    End Property

    Private m_Bauteilverfahren_UWert_Ist As String
    Public Property Bauteilverfahren_UWert_Ist() As String
        Get
            Return m_Bauteilverfahren_UWert_Ist
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_UWert_Ist = value
        End Set
    End Property

    Private m_Bauteilverfahren_UWert_Soll As String
    Public Property Bauteilverfahren_UWert_Soll() As String
        Get
            Return m_Bauteilverfahren_UWert_Soll
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_UWert_Soll = value
        End Set
    End Property

    Private m_Bauteilverfahren_Bewertung As String
    Public Property Bauteilverfahren_Bewertung() As String
        Get
            Return m_Bauteilverfahren_Bewertung
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_Bewertung = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_RWert_Ist As String
    Public Property Mindestwaermeschutz_RWert_Ist() As String
        Get
            Return m_Mindestwaermeschutz_RWert_Ist
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_RWert_Ist = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_RWert_Soll As String
    Public Property Mindestwaermeschutz_RWert_Soll() As String
        Get
            Return m_Mindestwaermeschutz_RWert_Soll
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_RWert_Soll = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_Bewertung As String
    Public Property Mindestwaermeschutz_Bewertung() As String
        Get
            Return m_Mindestwaermeschutz_Bewertung
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_Bewertung = value
        End Set
    End Property

    ''' <summary>
    ''' m_Zone_Lang is Nothing unless the longer constructor or this setter supplied a value.
    ''' </summary>
    Private m_Zone_Lang As String
    Public Property Zone_Lang() As String
        Get
            Return m_Zone_Lang
        End Get
        Set(ByVal value As String)
            m_Zone_Lang = value
        End Set
    End Property

    ''' <summary>
    ''' The setter replaces the formula text only. m_Bodenplattenmass_Flaeche is not recalculated.
    ''' </summary>
    Private m_Bodenplattenmass_Flaeche_Formel As String
    Public Property Bodenplattenmass_Flaeche_Formel() As String
        Get
            Return m_Bodenplattenmass_Flaeche_Formel
        End Get
        Set(ByVal value As String)
            m_Bodenplattenmass_Flaeche_Formel = value
        End Set
    End Property

    ''' <summary>
    ''' The perimeter formula is independent of m_Bodenplattenmass_Umfang, and changing one leaves
    ''' the other as it was.
    ''' </summary>
    Private m_Bodenplattenmass_Umfang_Formel As String
    Public Property Bodenplattenmass_Umfang_Formel() As String
        Get
            Return m_Bodenplattenmass_Umfang_Formel
        End Get
        Set(ByVal value As String)
            m_Bodenplattenmass_Umfang_Formel = value
        End Set
    End Property

    Private m_Nummer As Single
    Public Property Nummer() As Single
        Get
            Return m_Nummer
        End Get
        Set(ByVal value As Single)
            m_Nummer = value
        End Set
    End Property

    Private m_Flaeche As Single
    ''' <summary>
    ''' There is no deduction area in this class, so Flaeche is the only area value besides the two
    ''' Bodenplattenmass numbers.
    ''' </summary>
    Public Property Flaeche() As Single
        Get
            Return m_Flaeche
        End Get
        Set(ByVal value As Single)
            m_Flaeche = value
        End Set
    End Property

    Private m_UWert As Single
    ''' <summary>
    ''' UWert and UWert_Referenz are separate Singles, and no comparison between them is made here.
    ''' </summary>
    Public Property UWert() As Single
        Get
            Return m_UWert
        End Get
        Set(ByVal value As Single)
            m_UWert = value
        End Set
    End Property

    Private m_UWert_Referenz As Single
    Public Property UWert_Referenz() As Single
        Get
            Return m_UWert_Referenz
        End Get
        Set(ByVal value As Single)
            m_UWert_Referenz = value
        End Set
    End Property

    Private m_Fx As Single
    Public Property Fx() As Single
        Get
            Return m_Fx
        End Get
        Set(ByVal value As Single)
            m_Fx = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Single, including zero, negative values and NaN.
    ''' </summary>
    Private m_Bodenplattenmass_Flaeche As Single
    Public Property Bodenplattenmass_Flaeche() As Single
        Get
            Return m_Bodenplattenmass_Flaeche
        End Get
        Set(ByVal value As Single)
            m_Bodenplattenmass_Flaeche = value
        End Set
    End Property

    ''' <summary>
    ''' The perimeter is stored without a range check, and a zero value is kept as zero.
    ''' </summary>
    Private m_Bodenplattenmass_Umfang As Single
    Public Property Bodenplattenmass_Umfang() As Single
        Get
            Return m_Bodenplattenmass_Umfang
        End Get
        Set(ByVal value As Single)
            m_Bodenplattenmass_Umfang = value
        End Set
    End Property

End Class

''' <summary>
''' This class has the same copy-and-access pattern. It carries Opak but has no Himmelsrichtung,
''' Abzugsflaeche or Neigung, so it has fewer fields than the wall and roof classes.
''' </summary>
Public Class Class_Druck_Bauteile_Decke

    ''' <summary>
    ''' This constructor has no zone argument, so m_Zone_Lang stays Nothing. It takes twelve
    ''' Strings, with Opak fifth, followed by five Singles.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String,
                Opak As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String,
                Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String,
                Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String,
                Mindestwaermeschutz_Bewertung As String,
                Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, Fx As Single)

        ' Values are copied as given, with no null or range checks.
        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Opak = Opak
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        ' With only five Singles, a caller moving from the wall signature must drop Abzugsflaeche
        ' and Neigung. Otherwise the positional arguments shift, for example Abzugsflaeche would
        ' land in UWert.
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx

    End Sub

    ''' <summary>
    ''' In this overload, Zone_Lang is the thirteenth String, after Mindestwaermeschutz_Bewertung
    ''' and before Nummer. It does not chain to the other constructor, so new fields must be
    ''' assigned in both.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String,
                Opak As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String,
                Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String,
                Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String,
                Mindestwaermeschutz_Bewertung As String, Zone_Lang As String,
                Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, Fx As Single)

        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Opak = Opak
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        ' This is the only assignment of m_Zone_Lang during construction.
        m_Zone_Lang = Zone_Lang
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx

    End Sub

    ''' <summary>
    ''' Every property in this class is a plain Get/Set over its private field.
    ''' </summary>
    Private m_Bezeichnung As String
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
    End Property

    Private m_Flaeche_Formel As String
    Public Property Flaeche_Formel() As String
        Get
            Return m_Flaeche_Formel
        End Get
        Set(ByVal value As String)
            m_Flaeche_Formel = value
        End Set
    End Property

    Private m_Bauteilaufbau As String
    Public Property Bauteilaufbau() As String
        Get
            Return m_Bauteilaufbau
        End Get
        Set(ByVal value As String)
            m_Bauteilaufbau = value
        End Set
    End Property

    Private m_Nutzungsart As String
    Public Property Nutzungsart() As String
        Get
            Return m_Nutzungsart
        End Get
        Set(ByVal value As String)
            m_Nutzungsart = value
        End Set
    End Property

    ''' <summary>
    ''' Opak is a free String with no fixed set of allowed values enforced. Comparisons made
    ''' elsewhere depend on the exact text.
    ''' </summary>
    Private m_Opak As String
    Public Property Opak() As String
        Get
            Return m_Opak
        End Get
        Set(ByVal value As String)
            m_Opak = value
        End Set
    End Property

    Private m_Bauteilverfahren_Text As String
    Public Property Bauteilverfahren_Text() As String
        Get
            Return m_Bauteilverfahren_Text
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_Text = value
        End Set
    End Property

    Private m_Bauteilverfahren_UWert_Ist As String
    Public Property Bauteilverfahren_UWert_Ist() As String
        Get
            Return m_Bauteilverfahren_UWert_Ist
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_UWert_Ist = value
        End Set
    End Property

    Private m_Bauteilverfahren_UWert_Soll As String
    Public Property Bauteilverfahren_UWert_Soll() As String
        Get
            Return m_Bauteilverfahren_UWert_Soll
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_UWert_Soll = value
        End Set
    End Property

    Private m_Bauteilverfahren_Bewertung As String
    Public Property Bauteilverfahren_Bewertung() As String
        Get
            Return m_Bauteilverfahren_Bewertung
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_Bewertung = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_RWert_Ist As String
    Public Property Mindestwaermeschutz_RWert_Ist() As String
        Get
            Return m_Mindestwaermeschutz_RWert_Ist
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_RWert_Ist = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_RWert_Soll As String
    Public Property Mindestwaermeschutz_RWert_Soll() As String
        Get
            Return m_Mindestwaermeschutz_RWert_Soll
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_RWert_Soll = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_Bewertung As String
    Public Property Mindestwaermeschutz_Bewertung() As String
        Get
            Return m_Mindestwaermeschutz_Bewertung
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_Bewertung = value
        End Set
    End Property

    ''' <summary>
    ''' m_Zone_Lang is Nothing for objects built through the shorter constructor until this setter
    ''' is used.
    ''' </summary>
    Private m_Zone_Lang As String
    Public Property Zone_Lang() As String
        Get
            Return m_Zone_Lang
        End Get
        Set(ByVal value As String)
            m_Zone_Lang = value
        End Set
    End Property

    ''' <summary>
    ''' Nummer is a Single, so whole numbers above 16,777,216 may be rounded.
    ''' </summary>
    Private m_Nummer As Single
    Public Property Nummer() As Single
        Get
            Return m_Nummer
        End Get
        Set(ByVal value As Single)
            m_Nummer = value
        End Set
    End Property

    ''' <summary>
    ''' Without a deduction area, Flaeche is the only area value kept for this component.
    ''' </summary>
    Private m_Flaeche As Single
    Public Property Flaeche() As Single
        Get
            Return m_Flaeche
        End Get
        Set(ByVal value As Single)
            m_Flaeche = value
        End Set
    End Property

    Private m_UWert As Single
    Public Property UWert() As Single
        Get
            Return m_UWert
        End Get
        Set(ByVal value As Single)
            m_UWert = value
        End Set
    End Property

    ''' <summary>
    ''' The reference value is stored independently of m_UWert, and nothing here compares the two.
    ''' </summary>
    Private m_UWert_Referenz As Single
    Public Property UWert_Referenz() As Single
        Get
            Return m_UWert_Referenz
        End Get
        Set(ByVal value As Single)
            m_UWert_Referenz = value
        End Set
    End Property

    ''' <summary>
    ''' Fx is stored unchanged, with no default or range applied.
    ''' </summary>
    Private m_Fx As Single
    Public Property Fx() As Single
        Get
            Return m_Fx
        End Get
        Set(ByVal value As Single)
            m_Fx = value
        End Set
    End Property

End Class

''' <summary>
''' This class has exactly the same fields and constructor signatures as the wall class, but it is a
''' separate type with no shared base class or interface declared here. An instance of one cannot be
''' passed where the other is expected without copying its values across.
''' </summary>
Public Class Class_Druck_Bauteile_Dach

    ''' <summary>
    ''' This constructor has no zone argument, so m_Zone_Lang stays Nothing. It takes thirteen
    ''' Strings and then seven Singles, in the same order as the wall constructor.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String,
                   Himmelsrichtung As String, Opak As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String,
                   Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String,
                   Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String,
                   Mindestwaermeschutz_Bewertung As String,
                   Nummer As Single, Flaeche As Single, Abzugsflaeche As Single, UWert As Single, UWert_Referenz As Single,
                   Fx As Single, Neigung As Single)

        ' Arguments are stored as given, with no checks. Nothing and out-of-range numbers are kept
        ' unchanged.
        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Himmelsrichtung = Himmelsrichtung
        m_Opak = Opak
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        ' The deduction area is stored separately and never subtracted from m_Flaeche here. A net
        ' value, such as 30.0 minus 4.5 giving 25.5, is left for the caller to compute.
        m_Abzugsflaeche = Abzugsflaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx
        m_Neigung = Neigung

    End Sub

    ''' <summary>
    ''' In this overload, Zone_Lang is the fourteenth String, after Mindestwaermeschutz_Bewertung.
    ''' The body repeats every assignment, so a field added later must be set in both constructors.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Flaeche_Formel As String, Bauteilaufbau As String, Nutzungsart As String,
                Himmelsrichtung As String, Opak As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String,
               Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String,
               Mindestwaermeschutz_RWert_Ist As String, Mindestwaermeschutz_RWert_Soll As String,
               Mindestwaermeschutz_Bewertung As String, Zone_Lang As String,
               Nummer As Single, Flaeche As Single, Abzugsflaeche As Single, UWert As Single, UWert_Referenz As Single,
               Fx As Single, Neigung As Single)

        m_Bezeichnung = Bezeichnung
        m_Flaeche_Formel = Flaeche_Formel
        m_Bauteilaufbau = Bauteilaufbau
        m_Nutzungsart = Nutzungsart
        m_Himmelsrichtung = Himmelsrichtung
        m_Opak = Opak
        m_Bauteilverfahren_Text = Bauteilverfahren_Text
        m_Bauteilverfahren_UWert_Ist = Bauteilverfahren_UWert_Ist
        m_Bauteilverfahren_UWert_Soll = Bauteilverfahren_UWert_Soll
        m_Bauteilverfahren_Bewertung = Bauteilverfahren_Bewertung
        m_Mindestwaermeschutz_RWert_Ist = Mindestwaermeschutz_RWert_Ist
        m_Mindestwaermeschutz_RWert_Soll = Mindestwaermeschutz_RWert_Soll
        m_Mindestwaermeschutz_Bewertung = Mindestwaermeschutz_Bewertung
        ' This is the only place construction sets m_Zone_Lang.
        m_Zone_Lang = Zone_Lang
        m_Nummer = Nummer
        m_Flaeche = Flaeche
        m_Abzugsflaeche = Abzugsflaeche
        m_UWert = UWert
        m_UWert_Referenz = UWert_Referenz
        m_Fx = Fx
        m_Neigung = Neigung

    End Sub

    ''' <summary>
    ''' Each property is a plain accessor over its own field, with no validation or change
    ''' notification.
    ''' </summary>
    Private m_Bezeichnung As String
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
    End Property

    Private m_Flaeche_Formel As String
    Public Property Flaeche_Formel() As String
        Get
            Return m_Flaeche_Formel
        End Get
        Set(ByVal value As String)
            m_Flaeche_Formel = value
        End Set
    End Property

    Private m_Bauteilaufbau As String
    Public Property Bauteilaufbau() As String
        Get
            Return m_Bauteilaufbau
        End Get
        Set(ByVal value As String)
            m_Bauteilaufbau = value
        End Set
    End Property

    Private m_Nutzungsart As String
    Public Property Nutzungsart() As String
        Get
            Return m_Nutzungsart
        End Get
        Set(ByVal value As String)
            m_Nutzungsart = value
        End Set
    End Property

    ''' <summary>
    ''' Himmelsrichtung is a free String with no fixed set of values enforced.
    ''' </summary>
    Private m_Himmelsrichtung As String
    Public Property Himmelsrichtung() As String
        Get
            Return m_Himmelsrichtung
        End Get
        Set(ByVal value As String)
            m_Himmelsrichtung = value
        End Set
    End Property

    Private m_Opak As String
    Public Property Opak() As String
        Get
            Return m_Opak
        End Get
        Set(ByVal value As String)
            m_Opak = value
        End Set
    End Property

    Private m_Bauteilverfahren_Text As String
    Public Property Bauteilverfahren_Text() As String
        Get
            Return m_Bauteilverfahren_Text
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_Text = value
        End Set
    End Property

    Private m_Bauteilverfahren_UWert_Ist As String
    Public Property Bauteilverfahren_UWert_Ist() As String
        Get
            Return m_Bauteilverfahren_UWert_Ist
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_UWert_Ist = value
        End Set
    End Property

    Private m_Bauteilverfahren_UWert_Soll As String
    Public Property Bauteilverfahren_UWert_Soll() As String
        Get
            Return m_Bauteilverfahren_UWert_Soll
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_UWert_Soll = value
        End Set
    End Property

    Private m_Bauteilverfahren_Bewertung As String
    Public Property Bauteilverfahren_Bewertung() As String
        Get
            Return m_Bauteilverfahren_Bewertung
        End Get
        Set(ByVal value As String)
            m_Bauteilverfahren_Bewertung = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_RWert_Ist As String
    Public Property Mindestwaermeschutz_RWert_Ist() As String
        Get
            Return m_Mindestwaermeschutz_RWert_Ist
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_RWert_Ist = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_RWert_Soll As String
    Public Property Mindestwaermeschutz_RWert_Soll() As String
        Get
            Return m_Mindestwaermeschutz_RWert_Soll
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_RWert_Soll = value
        End Set
    End Property

    Private m_Mindestwaermeschutz_Bewertung As String
    Public Property Mindestwaermeschutz_Bewertung() As String
        Get
            Return m_Mindestwaermeschutz_Bewertung
        End Get
        Set(ByVal value As String)
            m_Mindestwaermeschutz_Bewertung = value
        End Set
    End Property

    ''' <summary>
    ''' m_Zone_Lang is Nothing unless the longer constructor or this setter supplied a value.
    ''' </summary>
    Private m_Zone_Lang As String
    Public Property Zone_Lang() As String
        Get
            Return m_Zone_Lang
        End Get
        Set(ByVal value As String)
            m_Zone_Lang = value
        End Set
    End Property

    ''' <summary>
    ''' Nummer is a Single, so whole numbers above 16,777,216 may come back rounded.
    ''' </summary>
    Private m_Nummer As Single
    Public Property Nummer() As Single
        Get
            Return m_Nummer
        End Get
        Set(ByVal value As Single)
            m_Nummer = value
        End Set
    End Property

    Private m_Flaeche As Single
    Public Property Flaeche() As Single
        Get
            Return m_Flaeche
        End Get
        Set(ByVal value As Single)
            m_Flaeche = value
        End Set
    End Property

    ''' <summary>
    ''' Abzugsflaeche is independent of Flaeche, and setting one never changes the other.
    ''' </summary>
    Private m_Abzugsflaeche As Single
    Public Property Abzugsflaeche() As Single
        Get
            Return m_Abzugsflaeche
        End Get
        Set(ByVal value As Single)
            m_Abzugsflaeche = value
        End Set
    End Property

    Private m_UWert As Single
    Public Property UWert() As Single
        Get
            Return m_UWert
        End Get
        Set(ByVal value As Single)
            m_UWert = value
        End Set
    End Property

    ''' <summary>
    ''' UWert_Referenz is stored separately from m_UWert, and no comparison between them is made
    ''' here.
    ''' </summary>
    Private m_UWert_Referenz As Single
    Public Property UWert_Referenz() As Single
        Get
            Return m_UWert_Referenz
        End Get
        Set(ByVal value As Single)
            m_UWert_Referenz = value
        End Set
    End Property

    Private m_Fx As Single
    Public Property Fx() As Single
        Get
            Return m_Fx
        End Get
        Set(ByVal value As Single)
            m_Fx = value
        End Set
    End Property

    ''' <summary>
    ''' Neigung is stored without unit conversion or range check, so any Single, negative values
    ''' included, is kept as given.
    ''' </summary>
    Private m_Neigung As Single
    Public Property Neigung() As Single
        Get
            Return m_Neigung
        End Get
        Set(ByVal value As Single)
            m_Neigung = value
        End Set
    End Property

End Class
