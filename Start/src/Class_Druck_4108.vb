' Collects everything one report print needs for a single project: a designation passed to the
' constructor, and typed lists of rows for monthly balance results and for each group of building
' components, structures, summer heat protection and standards. The class only stores data and
' computes nothing. Every list starts as an empty list, and each public property hands out or
' replaces the list object itself, so callers fill the lists in place or swap them whole before
' the printing code reads them.
Imports combit.ListLabel27
Imports System.Data.OleDb

Class Class_Druck_4108

    ''' <summary>
    ''' Set only by the constructor; no property reads or changes it, so the designation is fixed
    ''' for the lifetime of the instance.
    ''' </summary>
    Private Projekt_Bezeichnung As String
    ''' <summary>
    ''' Created empty on construction, so a freshly built object gives an empty list rather than
    ''' Nothing until a setter assigns something else.
    ''' </summary>
    Private Ergebnisse_List_Monatsbilanz As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    ''' <summary>
    ''' Same row type as the list above, kept separately so results for the reference building never
    ''' mix with those of the actual building.
    ''' </summary>
    Private Ergebnisse_List_Monatsbilanz_Referenzgebaeude As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    ''' <summary>
    ''' Each component category has its own list and its own row class; adding a category means
    ''' adding a field and a matching property pair like the ones below.
    ''' </summary>
    Private Bauteil_List_Wand As New List(Of Class_Druck_Bauteile_Wand)
    Private Bauteil_List_Sohle As New List(Of Class_Druck_Bauteile_Sohle)
    Private Bauteil_List_Decke As New List(Of Class_Druck_Bauteile_Decke)
    Private Bauteil_List_Dach As New List(Of Class_Druck_Bauteile_Dach)
    Private Bauteil_List_Keller As New List(Of Class_Druck_Bauteile_Keller)
    Private Bauteil_List_Abseite As New List(Of Class_Druck_Bauteile_Abseite)
    Private Bauteil_List_Raum As New List(Of Class_Druck_Bauteile_Raum)
    Private Bauteil_List_Wintergarten As New List(Of Class_Druck_Bauteile_Wintergarten)
    Private Bauteil_List_TWD As New List(Of Class_Druck_Bauteile_TWD)
    Private Bauteil_List_Fenster As New List(Of Class_Druck_Bauteile_Fenster)
    Private Bauteil_List_Dachfenster As New List(Of Class_Druck_Bauteile_Dachfenster)
    ''' <summary>
    ''' This list, the next two and the two result lists hold other row types than the
    ''' Class_Druck_Bauteile_ ones, but they are stored and exposed the same way.
    ''' </summary>
    Private Bauteil_List_Bauteilaufbauten As New List(Of Class_Druck_Bauteilaufbauten)
    Private Bauteil_List_SommerlicherWaermeschutz As New List(Of Class_Druck_Sommerlicher_Waermeschutz)
    Private Bauteil_List_Normen As New List(Of Class_Druck_Normen)


    ''' <summary>
    ''' Takes only the designation; all lists are already created by their field initialisers, so no
    ''' list needs to be set before use.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String)

        Projekt_Bezeichnung = Bezeichnung

    End Sub

    ''' <summary>
    ''' The getter returns the stored List reference, not a copy, so calling Add on the result
    ''' changes what this object will print.
    ''' </summary>
    Public Property ErgebnisseListMonatsbilanz() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            ErgebnisseListMonatsbilanz = Ergebnisse_List_Monatsbilanz
        End Get
        Set(value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            ' Replaces the stored reference with the caller's list. Later changes the caller makes
            ' to that list show up here, and assigning Nothing makes the getter return Nothing.
            Ergebnisse_List_Monatsbilanz = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the reference-building results in the same shared-reference way as the property
    ''' above.
    ''' </summary>
    Public Property ErgebnisseListMonatsbilanzReferenzgebaeude() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            ErgebnisseListMonatsbilanzReferenzgebaeude = Ergebnisse_List_Monatsbilanz_Referenzgebaeude
        End Get
        Set(value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Monatsbilanz_Referenzgebaeude = value
        End Set
    End Property

    ''' <summary>
    ''' The component properties from here to the end all follow one pattern: the getter returns the
    ''' field's list object and the setter replaces it, with no checks or copying.
    ''' </summary>
    Public Property BauteilListWand() As List(Of Class_Druck_Bauteile_Wand)
        Get
            BauteilListWand = Bauteil_List_Wand
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Wand))
            Bauteil_List_Wand = value
        End Set
    End Property

    Public Property BauteilListSohle() As List(Of Class_Druck_Bauteile_Sohle)
        Get
            BauteilListSohle = Bauteil_List_Sohle
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Sohle))
            Bauteil_List_Sohle = value
        End Set
    End Property

    Public Property BauteilListDecke() As List(Of Class_Druck_Bauteile_Decke)
        Get
            BauteilListDecke = Bauteil_List_Decke
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Decke))
            Bauteil_List_Decke = value
        End Set
    End Property

    Public Property BauteilListDach() As List(Of Class_Druck_Bauteile_Dach)
        Get
            BauteilListDach = Bauteil_List_Dach
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Dach))
            Bauteil_List_Dach = value
        End Set
    End Property

    Public Property BauteilListKeller() As List(Of Class_Druck_Bauteile_Keller)
        Get
            BauteilListKeller = Bauteil_List_Keller
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Keller))
            Bauteil_List_Keller = value
        End Set
    End Property

    Public Property BauteilListAbseite() As List(Of Class_Druck_Bauteile_Abseite)
        Get
            BauteilListAbseite = Bauteil_List_Abseite
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Abseite))
            Bauteil_List_Abseite = value
        End Set
    End Property

    Public Property BauteilListRaum() As List(Of Class_Druck_Bauteile_Raum)
        Get
            BauteilListRaum = Bauteil_List_Raum
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Raum))
            Bauteil_List_Raum = value
        End Set
    End Property

    Public Property BauteilListWintergarten() As List(Of Class_Druck_Bauteile_Wintergarten)
        Get
            BauteilListWintergarten = Bauteil_List_Wintergarten
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Wintergarten))
            Bauteil_List_Wintergarten = value
        End Set
    End Property

    Public Property BauteilListTWD() As List(Of Class_Druck_Bauteile_TWD)
        Get
            BauteilListTWD = Bauteil_List_TWD
        End Get
        Set(value As List(Of Class_Druck_Bauteile_TWD))
            Bauteil_List_TWD = value
        End Set
    End Property

    Public Property BauteilListFenster() As List(Of Class_Druck_Bauteile_Fenster)
        Get
            BauteilListFenster = Bauteil_List_Fenster
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Fenster))
            Bauteil_List_Fenster = value
        End Set
    End Property

    Public Property BauteilListDachfenster() As List(Of Class_Druck_Bauteile_Dachfenster)
        Get
            BauteilListDachfenster = Bauteil_List_Dachfenster
        End Get
        Set(value As List(Of Class_Druck_Bauteile_Dachfenster))
            Bauteil_List_Dachfenster = value
        End Set
    End Property

    Public Property BauteilListBauteilaufbauten() As List(Of Class_Druck_Bauteilaufbauten)
        Get
            BauteilListBauteilaufbauten = Bauteil_List_Bauteilaufbauten
        End Get
        Set(value As List(Of Class_Druck_Bauteilaufbauten))
            Bauteil_List_Bauteilaufbauten = value
        End Set
    End Property

    Public Property BauteilListSommerlicherWaermeschutz() As List(Of Class_Druck_Sommerlicher_Waermeschutz)
        Get
            BauteilListSommerlicherWaermeschutz = Bauteil_List_SommerlicherWaermeschutz
        End Get
        Set(value As List(Of Class_Druck_Sommerlicher_Waermeschutz))
            Bauteil_List_SommerlicherWaermeschutz = value
        End Set
    End Property

    ''' <summary>
    ''' Last of the list properties, and it works exactly like the others.
    ''' </summary>
    Public Property BauteilListNormen() As List(Of Class_Druck_Normen)
        Get
            BauteilListNormen = Bauteil_List_Normen
        End Get
        Set(value As List(Of Class_Druck_Normen))
            Bauteil_List_Normen = value
        End Set
    End Property

End Class
