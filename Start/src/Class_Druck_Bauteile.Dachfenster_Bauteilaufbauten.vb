''' <summary>
''' Holds two kinds of record as plain mutable objects. Class_Druck_Bauteile_Dachfenster keeps text
''' and Single values for one entry. Class_Druck_Bauteilaufbauten keeps a name, numbers, four
''' numbered groups of Image references and four lists of Class_Druck_Materialliste. Neither class
''' computes, converts or checks anything: data enters through a constructor, may be changed through
''' the setters, and comes back out of the getters exactly as it went in. The two classes share no
''' state and neither refers to the other, so the only order needed is to construct an object before
''' using its properties.
''' </summary>
Public Class Class_Druck_Bauteile_Dachfenster
    Private m_Bezeichnung As String
    Private m_Nutzungsart As String
    Private m_Himmelsrichtung As String
    Private m_Bauteilverfahren_Text As String
    ''' <summary>
    ''' The U-value figures are held twice, as text in these two fields and as Single in m_UWert and
    ''' m_UWert_Referenz. Nothing in the class converts between them or keeps them in step, so a
    ''' caller that changes one form must update the other itself.
    ''' </summary>
    Private m_Bauteilverfahren_UWert_Ist As String
    Private m_Bauteilverfahren_UWert_Soll As String
    Private m_Bauteilverfahren_Bewertung As String
    ''' <summary>
    ''' Only the second constructor or the Zone_Lang setter fills this field. An object built with
    ''' the first constructor holds Nothing here until the setter is called.
    ''' </summary>
    Private m_Zone_Lang As String
    ''' <summary>
    ''' Kept as Single, so whole numbers are exact only up to 16,777,216. Above that, neighbouring
    ''' integers can round to the same stored value and two entries could then compare equal.
    ''' </summary>
    Private m_Nummer As Single
    Private m_Flaeche As Single
    ''' <summary>
    ''' The value and reference pairs for U and G are independent fields. The class never compares
    ''' them, derives one from the other or checks their sign or range.
    ''' </summary>
    Private m_UWert As Single
    Private m_UWert_Referenz As Single
    Private m_GWert As Single
    Private m_GWert_Referenz As Single
    Private m_Fx As Single

    ''' <summary>
    ''' Takes every value except Zone_Lang, which stays Nothing. Every Single argument is stored as
    ''' passed, including zero or negative values, because nothing here range-checks them.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Nutzungsart As String, Himmelsrichtung As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String, Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String, Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, GWert As Single, GWert_Referenz As Single, Fx As Single)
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
    ''' Makes the same assignments as the first constructor and also sets Zone_Lang. The argument
    ''' count, 15 here against 14, selects this overload, and the extra String sits between
    ''' Bauteilverfahren_Bewertung and Nummer. A caller that drops or misplaces it shifts every
    ''' later argument onto the wrong parameter.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Nutzungsart As String, Himmelsrichtung As String, Bauteilverfahren_Text As String, Bauteilverfahren_UWert_Ist As String, Bauteilverfahren_UWert_Soll As String, Bauteilverfahren_Bewertung As String, Zone_Lang As String, Nummer As Single, Flaeche As Single, UWert As Single, UWert_Referenz As Single, GWert As Single, GWert_Referenz As Single, Fx As Single)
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

    Public Property Bezeichnung() As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property

    Public Property Nutzungsart() As String
        Set(value As String)
            m_Nutzungsart = value
        End Set
        Get
            Return m_Nutzungsart
        End Get
    End Property

    Public Property Himmelsrichtung() As String
        Set(value As String)
            m_Himmelsrichtung = value
        End Set
        Get
            Return m_Himmelsrichtung
        End Get
    End Property

    Public Property Bauteilverfahren_Text() As String
        Set(value As String)
            m_Bauteilverfahren_Text = value
        End Set
        Get
            Return m_Bauteilverfahren_Text
        End Get
    End Property

    Public Property Bauteilverfahren_UWert_Ist() As String
        Set(value As String)
            m_Bauteilverfahren_UWert_Ist = value
        End Set
        Get
            Return m_Bauteilverfahren_UWert_Ist
        End Get
    End Property

    Public Property Bauteilverfahren_UWert_Soll() As String
        Set(value As String)
            m_Bauteilverfahren_UWert_Soll = value
        End Set
        Get
            Return m_Bauteilverfahren_UWert_Soll
        End Get
    End Property

    Public Property Bauteilverfahren_Bewertung() As String
        Set(value As String)
            m_Bauteilverfahren_Bewertung = value
        End Set
        Get
            Return m_Bauteilverfahren_Bewertung
        End Get
    End Property

    ''' <summary>
    ''' This setter is the only way to give Zone_Lang a value on an object made with the first
    ''' constructor. Reading the property before that returns Nothing, and calling a String method
    ''' on that result throws NullReferenceException.
    ''' </summary>
    Public Property Zone_Lang() As String
        Set(value As String)
            m_Zone_Lang = value
        End Set
        Get
            Return m_Zone_Lang
        End Get
    End Property

    ''' <summary>
    ''' The setter accepts fractional values as well. Nothing rounds Nummer to a whole number.
    ''' </summary>
    Public Property Nummer() As Single
        Set(value As Single)
            m_Nummer = value
        End Set
        Get
            Return m_Nummer
        End Get
    End Property

    ''' <summary>
    ''' Stored as given. Flaeche is never multiplied by UWert or combined with any other field
    ''' inside this class.
    ''' </summary>
    Public Property Flaeche() As Single
        Set(value As Single)
            m_Flaeche = value
        End Set
        Get
            Return m_Flaeche
        End Get
    End Property

    Public Property UWert() As Single
        Set(value As Single)
            m_UWert = value
        End Set
        Get
            Return m_UWert
        End Get
    End Property

    Public Property UWert_Referenz() As Single
        Set(value As Single)
            m_UWert_Referenz = value
        End Set
        Get
            Return m_UWert_Referenz
        End Get
    End Property

    Public Property GWert() As Single
        Set(value As Single)
            m_GWert = value
        End Set
        Get
            Return m_GWert
        End Get
    End Property

    Public Property GWert_Referenz() As Single
        Set(value As Single)
            m_GWert_Referenz = value
        End Set
        Get
            Return m_GWert_Referenz
        End Get
    End Property

    ''' <summary>
    ''' Like the other Single properties, a setter call replaces the constructor value with no
    ''' check.
    ''' </summary>
    Public Property Fx() As Single
        Set(value As Single)
            m_Fx = value
        End Set
        Get
            Return m_Fx
        End Get
    End Property

End Class

''' <summary>
''' Groups slots numbered 1 to 4, each with a Prozent value, four images and a material list. The
''' grouping exists by name only, because the class never reads one slot to fill another. Keeping
''' Prozent_2, Tabelle_2 and Materialliste2 about the same thing is therefore up to the caller.
''' </summary>
Public Class Class_Druck_Bauteilaufbauten
    Private m_Bezeichnung As String
    Private m_Nummer As Single
    Private m_UWert As Single
    ''' <summary>
    ''' The four shares are independent. Nothing checks that they add up to any total or that each
    ''' lies between 0 and 100.
    ''' </summary>
    Private m_Prozent_1 As Single
    Private m_Prozent_2 As Single
    Private m_Prozent_3 As Single
    Private m_Prozent_4 As Single
    ''' <summary>
    ''' Only stored and returned. No code in this class reads it to change what the other properties
    ''' hold.
    ''' </summary>
    Private m_Glaser_darstellen As Boolean

    ''' <summary>
    ''' Only the Temperaturverlauf image of each group comes through the constructor. The
    ''' Tauperiode, Verdunstungsperiode and Tabelle images of all four groups stay Nothing until
    ''' their setters are called, so readers must allow for Nothing there.
    ''' </summary>
    Private m_Temperaturverlauf_1 As Image
    Private m_Tauperiode_1 As Image
    Private m_Verdunstungsperiode_1 As Image
    Private m_Tabelle_1 As Image

    Private m_Temperaturverlauf_2 As Image
    Private m_Tauperiode_2 As Image
    Private m_Verdunstungsperiode_2 As Image
    Private m_Tabelle_2 As Image

    Private m_Temperaturverlauf_3 As Image
    Private m_Tauperiode_3 As Image
    Private m_Verdunstungsperiode_3 As Image
    Private m_Tabelle_3 As Image

    Private m_Temperaturverlauf_4 As Image
    Private m_Tauperiode_4 As Image
    Private m_Verdunstungsperiode_4 As Image
    Private m_Tabelle_4 As Image

    ''' <summary>
    ''' The field initializers create these lists before the constructor body runs. A new object's
    ''' list getters therefore return empty lists rather than Nothing, and callers can add items at
    ''' once. A setter can still replace a list with Nothing or with a list that another object also
    ''' holds.
    ''' </summary>
    Private m_Materialliste1 As New List(Of Class_Druck_Materialliste)
    Private m_Materialliste2 As New List(Of Class_Druck_Materialliste)
    Private m_Materialliste3 As New List(Of Class_Druck_Materialliste)
    Private m_Materialliste4 As New List(Of Class_Druck_Materialliste)

    ''' <summary>
    ''' Any Image argument may be Nothing and is stored as is. The class keeps only the references
    ''' and has no code that disposes them.
    ''' </summary>
    Public Sub New(Bezeichnung As String, Nummer As Single, UWert As Single, Prozent_1 As Single, Prozent_2 As Single, Prozent_3 As Single, Prozent_4 As Single, Glaser_darstellen As Boolean, Temperaturverlauf_1 As Image, Temperaturverlauf_2 As Image, Temperaturverlauf_3 As Image, Temperaturverlauf_4 As Image)
        m_Bezeichnung = Bezeichnung
        m_Nummer = Nummer
        m_UWert = UWert
        m_Prozent_1 = Prozent_1
        m_Prozent_2 = Prozent_2
        m_Prozent_3 = Prozent_3
        m_Prozent_4 = Prozent_4
        m_Glaser_darstellen = Glaser_darstellen
        m_Temperaturverlauf_1 = Temperaturverlauf_1
        m_Temperaturverlauf_2 = Temperaturverlauf_2
        m_Temperaturverlauf_3 = Temperaturverlauf_3
        m_Temperaturverlauf_4 = Temperaturverlauf_4
    End Sub

    Public Property Bezeichnung() As String
        Set(value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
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

    Public Property UWert() As Single
        Set(value As Single)
            m_UWert = value
        End Set
        Get
            Return m_UWert
        End Get
    End Property

    Public Property Prozent_1() As Single
        Set(value As Single)
            m_Prozent_1 = value
        End Set
        Get
            Return m_Prozent_1
        End Get
    End Property

    Public Property Prozent_2() As Single
        Set(value As Single)
            m_Prozent_2 = value
        End Set
        Get
            Return m_Prozent_2
        End Get
    End Property

    Public Property Prozent_3() As Single
        Set(value As Single)
            m_Prozent_3 = value
        End Set
        Get
            Return m_Prozent_3
        End Get
    End Property

    Public Property Prozent_4() As Single
        Set(value As Single)
            m_Prozent_4 = value
        End Set
        Get
            Return m_Prozent_4
        End Get
    End Property

    Public Property Glaser_darstellen() As Boolean
        Set(value As Boolean)
            m_Glaser_darstellen = value
        End Set
        Get
            Return m_Glaser_darstellen
        End Get
    End Property

    ''' <summary>
    ''' The setter overwrites the reference passed to the constructor, and the previous image is
    ''' simply dropped from this object.
    ''' </summary>
    Public Property Temperaturverlauf_1() As Image
        Set(value As Image)
            m_Temperaturverlauf_1 = value
        End Set
        Get
            Return m_Temperaturverlauf_1
        End Get
    End Property

    ''' <summary>
    ''' No constructor parameter feeds this property, so this setter is the only way to fill it. The
    ''' same holds for every Tauperiode, Verdunstungsperiode and Tabelle property of groups 1 to 4.
    ''' </summary>
    Public Property Tauperiode_1() As Image
        Set(value As Image)
            m_Tauperiode_1 = value
        End Set
        Get
            Return m_Tauperiode_1
        End Get
    End Property

    Public Property Verdunstungsperiode_1() As Image
        Set(value As Image)
            m_Verdunstungsperiode_1 = value
        End Set
        Get
            Return m_Verdunstungsperiode_1
        End Get
    End Property

    ''' <summary>
    ''' Holds a table as an Image, not as data, so its contents cannot be read back as numbers from
    ''' this object.
    ''' </summary>
    Public Property Tabelle_1() As Image
        Set(value As Image)
            m_Tabelle_1 = value
        End Set
        Get
            Return m_Tabelle_1
        End Get
    End Property

    Public Property Temperaturverlauf_2() As Image
        Set(value As Image)
            m_Temperaturverlauf_2 = value
        End Set
        Get
            Return m_Temperaturverlauf_2
        End Get
    End Property

    Public Property Tauperiode_2() As Image
        Set(value As Image)
            m_Tauperiode_2 = value
        End Set
        Get
            Return m_Tauperiode_2
        End Get
    End Property

    Public Property Verdunstungsperiode_2() As Image
        Set(value As Image)
            m_Verdunstungsperiode_2 = value
        End Set
        Get
            Return m_Verdunstungsperiode_2
        End Get
    End Property

    Public Property Tabelle_2() As Image
        Set(value As Image)
            m_Tabelle_2 = value
        End Set
        Get
            Return m_Tabelle_2
        End Get
    End Property

    Public Property Temperaturverlauf_3() As Image
        Set(value As Image)
            m_Temperaturverlauf_3 = value
        End Set
        Get
            Return m_Temperaturverlauf_3
        End Get
    End Property

    Public Property Tauperiode_3() As Image
        Set(value As Image)
            m_Tauperiode_3 = value
        End Set
        Get
            Return m_Tauperiode_3
        End Get
    End Property

    Public Property Verdunstungsperiode_3() As Image
        Set(value As Image)
            m_Verdunstungsperiode_3 = value
        End Set
        Get
            Return m_Verdunstungsperiode_3
        End Get
    End Property

    Public Property Tabelle_3() As Image
        Set(value As Image)
            m_Tabelle_3 = value
        End Set
        Get
            Return m_Tabelle_3
        End Get
    End Property

    Public Property Temperaturverlauf_4() As Image
        Set(value As Image)
            m_Temperaturverlauf_4 = value
        End Set
        Get
            Return m_Temperaturverlauf_4
        End Get
    End Property

    Public Property Tauperiode_4() As Image
        Set(value As Image)
            m_Tauperiode_4 = value
        End Set
        Get
            Return m_Tauperiode_4
        End Get
    End Property

    Public Property Verdunstungsperiode_4() As Image
        Set(value As Image)
            m_Verdunstungsperiode_4 = value
        End Set
        Get
            Return m_Verdunstungsperiode_4
        End Get
    End Property

    Public Property Tabelle_4() As Image
        Set(value As Image)
            m_Tabelle_4 = value
        End Set
        Get
            Return m_Tabelle_4
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the stored list itself, so items a caller adds to the result become part
    ''' of this object. Set swaps in the given list reference without copying it, and later changes
    ''' to that list show up here too.
    ''' </summary>
    Public Property Materialliste1 As List(Of Class_Druck_Materialliste)
        Get
            Return m_Materialliste1
        End Get
        Set(value As List(Of Class_Druck_Materialliste))
            m_Materialliste1 = value
        End Set
    End Property

    ''' <summary>
    ''' Behaves like Materialliste1 but for the second group. The two lists are separate instances
    ''' unless a caller assigns the same one to both.
    ''' </summary>
    Public Property Materialliste2 As List(Of Class_Druck_Materialliste)
        Get
            Return m_Materialliste2
        End Get
        Set(value As List(Of Class_Druck_Materialliste))
            m_Materialliste2 = value
        End Set
    End Property

    Public Property Materialliste3 As List(Of Class_Druck_Materialliste)
        Get
            Return m_Materialliste3
        End Get
        Set(value As List(Of Class_Druck_Materialliste))
            m_Materialliste3 = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other three, this list starts empty and is independent of them, so filling it never
    ''' changes another group's list.
    ''' </summary>
    Public Property Materialliste4 As List(Of Class_Druck_Materialliste)
        Get
            Return m_Materialliste4
        End Get
        Set(value As List(Of Class_Druck_Materialliste))
            m_Materialliste4 = value
        End Set
    End Property

End Class
