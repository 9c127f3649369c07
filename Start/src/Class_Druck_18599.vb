' Holds the data handed to a report printout in plain holder objects, with no calculation, sorting
' or checking of its own. Two container classes, one per report variant, keep one typed list per
' report section. Two small classes pair a table-of-contents title with a page number, and two row
' classes carry one table line of twelve month values plus a year value. Callers fill a container
' either by adding to the lists its getters return or by assigning whole new lists through its
' setters. Every value in the row classes is a String, so numbers must already be formatted when a
' row is built.
Imports System
Imports System.Drawing.Printing
Imports combit.ListLabel27

''' <summary>
''' Container for the WB report variant. Beside the common sections it holds the two Teil2 result
''' lists and a separate Klima_WB list, but it has no zone or lighting list; the NWB container below
''' has the reverse.
''' </summary>
Friend Class Class_Druck_18599_WB

    Dim Projekt_Bezeichnung As String       'Nur Bezeichnung benötigt, den Rest ließt sich aus der Projektdatenbank aus
    ''' <summary>
    ''' Every list field is created together with the object, so each getter returns a usable empty
    ''' list even if no setter is ever called. Empty means the section simply has no rows.
    ''' </summary>
    Dim Ergebnisse_List_Primaerenergie_Projekt As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    ''' <summary>
    ''' Project and reference lists share the row type Class_Druck_Ergebnisse_Monatsbilanz, so one
    ''' routine that builds or reads such rows serves both. Nothing here ties a reference row to a
    ''' project row or checks that both lists hold the same number of rows.
    ''' </summary>
    Dim Ergebnisse_List_Primaerenergie_Referenz As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    Dim Ergebnisse_List_Endenergie_Projekt As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    Dim Ergebnisse_List_Endenergie_Referenz As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    Dim Ergebnisse_List_Energietraeger_Projekt As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    Dim Ergebnisse_List_Energietraeger_Referenz As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    ''' <summary>
    ''' Both Teil2 lists use Class_Druck_Ergebnisse_Teil2, one for the project and one for the
    ''' reference building, in the same way as the monthly pairs above.
    ''' </summary>
    Dim Ergebnisse_List_Teil2 As New List(Of Class_Druck_Ergebnisse_Teil2)
    Dim Ergebnisse_List_Teil2_Referenzgebaeude As New List(Of Class_Druck_Ergebnisse_Teil2)
    ''' <summary>
    ''' Building components are split into one list per component kind, each with its own row type.
    ''' A component belongs to whichever list the caller adds it to; no list here looks at any
    ''' other.
    ''' </summary>
    Dim Bauteil_List_Wand As New List(Of Class_Druck_Bauteile_Wand)
    Dim Bauteil_List_Sohle As New List(Of Class_Druck_Bauteile_Sohle)
    Dim Bauteil_List_Decke As New List(Of Class_Druck_Bauteile_Decke)
    Dim Bauteil_List_Dach As New List(Of Class_Druck_Bauteile_Dach)
    Dim Bauteil_List_Keller As New List(Of Class_Druck_Bauteile_Keller)
    Dim Bauteil_List_Abseite As New List(Of Class_Druck_Bauteile_Abseite)
    Dim Bauteil_List_Raum As New List(Of Class_Druck_Bauteile_Raum)
    Dim Bauteil_List_Fenster As New List(Of Class_Druck_Bauteile_Fenster)
    Dim Bauteil_List_Dachfenster As New List(Of Class_Druck_Bauteile_Dachfenster)
    ''' <summary>
    ''' Component build-ups get their own list with their own row type, apart from the per-kind
    ''' component lists above.
    ''' </summary>
    Dim Bauteil_List_Bauteilaufbauten As New List(Of Class_Druck_Bauteilaufbauten)
    Dim Warmwasser_List As New List(Of Class_Druck_Warmwasser)
    Dim Heizung_List As New List(Of Class_Druck_Heizung)
    Dim Lueftung_List As New List(Of Class_Druck_Lueftung)
    Dim Klima_List As New List(Of Class_Druck_Klima)
    ''' <summary>
    ''' Kept beside Klima_List with a different row type, so climate rows of the two kinds cannot be
    ''' mixed in one list.
    ''' </summary>
    Dim Klima_List_WB As New List(Of Class_Druck_Klima_WB)
    Dim Bauteil_List_SommerlicherWaermeschutz As New List(Of Class_Druck_Sommerlicher_Waermeschutz)
    Dim Bauteil_List_Normen As New List(Of Class_Druck_Normen)
    Dim Nutzungsrandbedingungen_List As New List(Of Class_Druck_Nutzungsrandbedingungen)

    ''' <summary>
    ''' Only the designation is taken here. Every section starts as an empty list and must be filled
    ''' afterwards through the properties.
    ''' </summary>
    Sub New(ByVal Bezeichnung As String)
        Projekt_Bezeichnung = Bezeichnung
    End Sub

    ''' <summary>
    ''' The getter hands out the field's own list instance, because List is a reference type, so
    ''' rows added through it end up in this container without any setter call. The setter replaces
    ''' that instance. A list obtained before the replacement no longer affects the container.
    ''' Assigning Nothing is not rejected, and later getters then return Nothing.
    ''' </summary>
    Public Property Ergebnisse_Primaerenergie_Projekt() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Primaerenergie_Projekt
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Primaerenergie_Projekt = value
        End Set
    End Property
    ''' <summary>
    ''' Like every setter in this class, this one takes the caller's list as given: no copy, no
    ''' count check against the project list.
    ''' </summary>
    Public Property Ergebnisse_Primaerenergie_Referenz() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Primaerenergie_Referenz
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Primaerenergie_Referenz = value
        End Set
    End Property
    Public Property Ergebnisse_Endenergie_Projekt() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Endenergie_Projekt
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Endenergie_Projekt = value
        End Set
    End Property
    Public Property Ergebnisse_Endenergie_Referenz() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Endenergie_Referenz
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Endenergie_Referenz = value
        End Set
    End Property
    Public Property Ergebnisse_Energietraeger_Projekt() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Energietraeger_Projekt
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Energietraeger_Projekt = value
        End Set
    End Property
    Public Property Ergebnisse_Energietraeger_Referenz() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Energietraeger_Referenz
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Energietraeger_Referenz = value
        End Set
    End Property
    ''' <summary>
    ''' Teil2 results for the project, read and replaced in the same way as the monthly result
    ''' lists.
    ''' </summary>
    Public Property ErgebnisseListTeil2() As List(Of Class_Druck_Ergebnisse_Teil2)
        Get
            Return Ergebnisse_List_Teil2
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Teil2))
            Ergebnisse_List_Teil2 = value
        End Set
    End Property
    ''' <summary>
    ''' Reference-building counterpart of ErgebnisseListTeil2, with the same row type.
    ''' </summary>
    Public Property ErgebnisseListTeil2Referenzgebaeude() As List(Of Class_Druck_Ergebnisse_Teil2)
        Get
            Return Ergebnisse_List_Teil2_Referenzgebaeude
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Teil2))
            Ergebnisse_List_Teil2_Referenzgebaeude = value
        End Set
    End Property
    Public Property WarmwasserList() As List(Of Class_Druck_Warmwasser)
        Get
            Return Warmwasser_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Warmwasser))
            Warmwasser_List = value
        End Set
    End Property

    Public Property HeizungList() As List(Of Class_Druck_Heizung)
        Get
            Return Heizung_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Heizung))
            Heizung_List = value
        End Set
    End Property
    Public Property LueftungList() As List(Of Class_Druck_Lueftung)
        Get
            Return Lueftung_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Lueftung))
            Lueftung_List = value
        End Set
    End Property
    Public Property KlimaList() As List(Of Class_Druck_Klima)
        Get
            Return Klima_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Klima))
            Klima_List = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes the WB-only climate list. The NWB container has no member of this name.
    ''' </summary>
    Public Property KlimaListWB() As List(Of Class_Druck_Klima_WB)
        Get
            Return Klima_List_WB
        End Get
        Set(ByVal value As List(Of Class_Druck_Klima_WB))
            Klima_List_WB = value
        End Set
    End Property
    ''' <summary>
    ''' All component properties behave alike: the getter returns the live list and the setter swaps
    ''' it. Order within a list is exactly the order in which the caller adds rows.
    ''' </summary>
    Public Property BauteilListWand() As List(Of Class_Druck_Bauteile_Wand)
        Get
            Return Bauteil_List_Wand
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Wand))
            Bauteil_List_Wand = value
        End Set
    End Property
    Public Property BauteilListSohle() As List(Of Class_Druck_Bauteile_Sohle)
        Get
            Return Bauteil_List_Sohle
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Sohle))
            Bauteil_List_Sohle = value
        End Set
    End Property
    Public Property BauteilListDecke() As List(Of Class_Druck_Bauteile_Decke)
        Get
            Return Bauteil_List_Decke
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Decke))
            Bauteil_List_Decke = value
        End Set
    End Property
    Public Property BauteilListDach() As List(Of Class_Druck_Bauteile_Dach)
        Get
            Return Bauteil_List_Dach
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Dach))
            Bauteil_List_Dach = value
        End Set
    End Property
    Public Property BauteilListKeller() As List(Of Class_Druck_Bauteile_Keller)
        Get
            Return Bauteil_List_Keller
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Keller))
            Bauteil_List_Keller = value
        End Set
    End Property
    Public Property BauteilListAbseite() As List(Of Class_Druck_Bauteile_Abseite)
        Get
            Return Bauteil_List_Abseite
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Abseite))
            Bauteil_List_Abseite = value
        End Set
    End Property
    Public Property BauteilListRaum() As List(Of Class_Druck_Bauteile_Raum)
        Get
            Return Bauteil_List_Raum
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Raum))
            Bauteil_List_Raum = value
        End Set
    End Property
    Public Property BauteilListFenster() As List(Of Class_Druck_Bauteile_Fenster)
        Get
            Return Bauteil_List_Fenster
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Fenster))
            Bauteil_List_Fenster = value
        End Set
    End Property
    Public Property BauteilListDachfenster() As List(Of Class_Druck_Bauteile_Dachfenster)
        Get
            Return Bauteil_List_Dachfenster
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Dachfenster))
            Bauteil_List_Dachfenster = value
        End Set
    End Property
    ''' <summary>
    ''' The build-up list is separate from the component lists, so a build-up used by several
    ''' components is stored once per entry added here, not once per component.
    ''' </summary>
    Public Property BauteilListBauteilaufbauten() As List(Of Class_Druck_Bauteilaufbauten)
        Get
            Return Bauteil_List_Bauteilaufbauten
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteilaufbauten))
            Bauteil_List_Bauteilaufbauten = value
        End Set
    End Property
    Public Property BauteilListSommerlicherWaermeschutz() As List(Of Class_Druck_Sommerlicher_Waermeschutz)
        Get
            Return Bauteil_List_SommerlicherWaermeschutz
        End Get
        Set(ByVal value As List(Of Class_Druck_Sommerlicher_Waermeschutz))
            Bauteil_List_SommerlicherWaermeschutz = value
        End Set
    End Property

    ''' <summary>
    ''' Standards list, named like the component lists but holding Class_Druck_Normen rows.
    ''' </summary>
    Public Property BauteilListNormen() As List(Of Class_Druck_Normen)
        Get
            Return Bauteil_List_Normen
        End Get
        Set(ByVal value As List(Of Class_Druck_Normen))
            Bauteil_List_Normen = value
        End Set
    End Property
    ''' <summary>
    ''' Last section of the container, with the same get and replace behaviour as all the others.
    ''' </summary>
    Public Property NutzungsrandbedingungenList() As List(Of Class_Druck_Nutzungsrandbedingungen)
        Get
            Return Nutzungsrandbedingungen_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Nutzungsrandbedingungen))
            Nutzungsrandbedingungen_List = value
        End Set
    End Property
End Class
''' <summary>
''' One table-of-contents entry for the WB report: a title and the page number it points to. It
''' holds no link to the container or its lists.
''' </summary>
Class Class_Druck_18599_WB_Inhaltsverzeichnis
    Dim Inhalt_Bezeichnung As String
    ''' <summary>
    ''' Plain Integer with no range check: zero or negative page numbers are stored as given.
    ''' </summary>
    Dim Inhalt_Seitennummer As Integer
    ''' <summary>
    ''' Title comes first and page number second, in that order.
    ''' </summary>
    Sub New(ByVal Bezeichnung As String, ByVal Nummer As Integer)
        Inhalt_Bezeichnung = Bezeichnung
        Inhalt_Seitennummer = Nummer
    End Sub

    Public Property Bezeichnung() As String
        Get
            Return Inhalt_Bezeichnung
        End Get
        Set(ByVal value As String)
            Inhalt_Bezeichnung = value
        End Set
    End Property

    ''' <summary>
    ''' Can be changed after construction, for example once the real page of a section is known.
    ''' </summary>
    Public Property Seitennummer() As Integer
        Get
            Return Inhalt_Seitennummer
        End Get
        Set(ByVal value As Integer)
            Inhalt_Seitennummer = value
        End Set
    End Property
End Class
''' <summary>
''' Container for the NWB report variant. It has the same property names as the WB container for the
''' common sections, plus ZonenList and BeleuchtungList, but no Teil2 lists and no KlimaListWB. No
''' common base class or interface is declared, so code that serves both variants must address each
''' class by its own type.
''' </summary>
Friend Class Class_Druck_18599_NWB

    Dim Projekt_Bezeichnung As String       'Nur Bezeichnung benötigt, den Rest ließt sich aus der Projektdatenbank aus
    ''' <summary>
    ''' As in the WB container, every list is created up front, so an unfilled section reads as an
    ''' empty list.
    ''' </summary>
    Dim Ergebnisse_List_Primaerenergie_Projekt As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    Dim Ergebnisse_List_Primaerenergie_Referenz As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    Dim Ergebnisse_List_Endenergie_Projekt As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    Dim Ergebnisse_List_Endenergie_Referenz As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    Dim Ergebnisse_List_Energietraeger_Projekt As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    Dim Ergebnisse_List_Energietraeger_Referenz As New List(Of Class_Druck_Ergebnisse_Monatsbilanz)
    ''' <summary>
    ''' Zone list, present only in this variant.
    ''' </summary>
    Dim Zonen_List As New List(Of Class_Druck_Zonen)
    Dim Bauteil_List_Wand As New List(Of Class_Druck_Bauteile_Wand)
    Dim Bauteil_List_Sohle As New List(Of Class_Druck_Bauteile_Sohle)
    Dim Bauteil_List_Decke As New List(Of Class_Druck_Bauteile_Decke)
    Dim Bauteil_List_Dach As New List(Of Class_Druck_Bauteile_Dach)
    Dim Bauteil_List_Keller As New List(Of Class_Druck_Bauteile_Keller)
    Dim Bauteil_List_Abseite As New List(Of Class_Druck_Bauteile_Abseite)
    Dim Bauteil_List_Raum As New List(Of Class_Druck_Bauteile_Raum)
    Dim Bauteil_List_Fenster As New List(Of Class_Druck_Bauteile_Fenster)
    Dim Bauteil_List_Dachfenster As New List(Of Class_Druck_Bauteile_Dachfenster)
    Dim Bauteil_List_Bauteilaufbauten As New List(Of Class_Druck_Bauteilaufbauten)
    ''' <summary>
    ''' Lighting list, present only in this variant.
    ''' </summary>
    Dim Beleuchtung_List As New List(Of Class_Druck_Beleuchtung)
    Dim Warmwasser_List As New List(Of Class_Druck_Warmwasser)
    Dim Heizung_List As New List(Of Class_Druck_Heizung)
    Dim Lueftung_List As New List(Of Class_Druck_Lueftung)
    ''' <summary>
    ''' Only one climate list here, with the Class_Druck_Klima row type; there is no _WB
    ''' counterpart.
    ''' </summary>
    Dim Klima_List As New List(Of Class_Druck_Klima)
    Dim Bauteil_List_SommerlicherWaermeschutz As New List(Of Class_Druck_Sommerlicher_Waermeschutz)
    Dim Bauteil_List_Normen As New List(Of Class_Druck_Normen)
    Dim Nutzungsrandbedingungen_List As New List(Of Class_Druck_Nutzungsrandbedingungen)

    ''' <summary>
    ''' Takes only the designation and leaves every section empty, as the WB constructor does.
    ''' </summary>
    Sub New(ByVal Bezeichnung As String)
        Projekt_Bezeichnung = Bezeichnung
    End Sub

    ''' <summary>
    ''' Same contract as in the WB container: the getter returns the live list and the setter swaps
    ''' it without copying or checking for Nothing.
    ''' </summary>
    Public Property Ergebnisse_Primaerenergie_Projekt() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Primaerenergie_Projekt
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Primaerenergie_Projekt = value
        End Set
    End Property
    Public Property Ergebnisse_Primaerenergie_Referenz() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Primaerenergie_Referenz
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Primaerenergie_Referenz = value
        End Set
    End Property
    Public Property Ergebnisse_Endenergie_Projekt() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Endenergie_Projekt
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Endenergie_Projekt = value
        End Set
    End Property
    Public Property Ergebnisse_Endenergie_Referenz() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Endenergie_Referenz
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Endenergie_Referenz = value
        End Set
    End Property
    Public Property Ergebnisse_Energietraeger_Projekt() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Energietraeger_Projekt
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Energietraeger_Projekt = value
        End Set
    End Property
    Public Property Ergebnisse_Energietraeger_Referenz() As List(Of Class_Druck_Ergebnisse_Monatsbilanz)
        Get
            Return Ergebnisse_List_Energietraeger_Referenz
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Monatsbilanz))
            Ergebnisse_List_Energietraeger_Referenz = value
        End Set
    End Property
    ''' <summary>
    ''' Rows added through this getter go straight into the container's zone list.
    ''' </summary>
    Public Property ZonenList() As List(Of Class_Druck_Zonen)
        Get
            Return Zonen_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Zonen))
            Zonen_List = value
        End Set
    End Property
    ''' <summary>
    ''' Lighting rows are added or replaced the same way as every other section.
    ''' </summary>
    Public Property BeleuchtungList() As List(Of Class_Druck_Beleuchtung)
        Get
            Return Beleuchtung_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Beleuchtung))
            Beleuchtung_List = value
        End Set
    End Property
    Public Property WarmwasserList() As List(Of Class_Druck_Warmwasser)
        Get
            Return Warmwasser_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Warmwasser))
            Warmwasser_List = value
        End Set
    End Property

    Public Property HeizungList() As List(Of Class_Druck_Heizung)
        Get
            Return Heizung_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Heizung))
            Heizung_List = value
        End Set
    End Property
    Public Property LueftungList() As List(Of Class_Druck_Lueftung)
        Get
            Return Lueftung_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Lueftung))
            Lueftung_List = value
        End Set
    End Property
    Public Property KlimaList() As List(Of Class_Druck_Klima)
        Get
            Return Klima_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Klima))
            Klima_List = value
        End Set
    End Property
    ''' <summary>
    ''' Component properties mirror those of the WB container in name, row type and behaviour.
    ''' </summary>
    Public Property BauteilListWand() As List(Of Class_Druck_Bauteile_Wand)
        Get
            Return Bauteil_List_Wand
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Wand))
            Bauteil_List_Wand = value
        End Set
    End Property
    Public Property BauteilListSohle() As List(Of Class_Druck_Bauteile_Sohle)
        Get
            Return Bauteil_List_Sohle
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Sohle))
            Bauteil_List_Sohle = value
        End Set
    End Property
    Public Property BauteilListDecke() As List(Of Class_Druck_Bauteile_Decke)
        Get
            Return Bauteil_List_Decke
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Decke))
            Bauteil_List_Decke = value
        End Set
    End Property
    Public Property BauteilListDach() As List(Of Class_Druck_Bauteile_Dach)
        Get
            Return Bauteil_List_Dach
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Dach))
            Bauteil_List_Dach = value
        End Set
    End Property
    Public Property BauteilListKeller() As List(Of Class_Druck_Bauteile_Keller)
        Get
            Return Bauteil_List_Keller
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Keller))
            Bauteil_List_Keller = value
        End Set
    End Property
    Public Property BauteilListAbseite() As List(Of Class_Druck_Bauteile_Abseite)
        Get
            Return Bauteil_List_Abseite
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Abseite))
            Bauteil_List_Abseite = value
        End Set
    End Property
    Public Property BauteilListRaum() As List(Of Class_Druck_Bauteile_Raum)
        Get
            Return Bauteil_List_Raum
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Raum))
            Bauteil_List_Raum = value
        End Set
    End Property
    Public Property BauteilListFenster() As List(Of Class_Druck_Bauteile_Fenster)
        Get
            Return Bauteil_List_Fenster
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Fenster))
            Bauteil_List_Fenster = value
        End Set
    End Property
    Public Property BauteilListDachfenster() As List(Of Class_Druck_Bauteile_Dachfenster)
        Get
            Return Bauteil_List_Dachfenster
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteile_Dachfenster))
            Bauteil_List_Dachfenster = value
        End Set
    End Property
    Public Property BauteilListBauteilaufbauten() As List(Of Class_Druck_Bauteilaufbauten)
        Get
            Return Bauteil_List_Bauteilaufbauten
        End Get
        Set(ByVal value As List(Of Class_Druck_Bauteilaufbauten))
            Bauteil_List_Bauteilaufbauten = value
        End Set
    End Property
    Public Property BauteilListSommerlicherWaermeschutz() As List(Of Class_Druck_Sommerlicher_Waermeschutz)
        Get
            Return Bauteil_List_SommerlicherWaermeschutz
        End Get
        Set(ByVal value As List(Of Class_Druck_Sommerlicher_Waermeschutz))
            Bauteil_List_SommerlicherWaermeschutz = value
        End Set
    End Property

    Public Property BauteilListNormen() As List(Of Class_Druck_Normen)
        Get
            Return Bauteil_List_Normen
        End Get
        Set(ByVal value As List(Of Class_Druck_Normen))
            Bauteil_List_Normen = value
        End Set
    End Property
    ''' <summary>
    ''' Last NWB section, with the usual get and replace behaviour.
    ''' </summary>
    Public Property NutzungsrandbedingungenList() As List(Of Class_Druck_Nutzungsrandbedingungen)
        Get
            Return Nutzungsrandbedingungen_List
        End Get
        Set(ByVal value As List(Of Class_Druck_Nutzungsrandbedingungen))
            Nutzungsrandbedingungen_List = value
        End Set
    End Property
End Class
''' <summary>
''' Same fields and members as the WB entry class, but a separate type, so entries of one variant
''' cannot be placed in a list typed for the other without building new objects.
''' </summary>
Class Class_Druck_18599_NWB_Inhaltsverzeichnis
    Dim Inhalt_Bezeichnung As String
    Dim Inhalt_Seitennummer As Integer
    ''' <summary>
    ''' Title first, page number second; the page number is not checked.
    ''' </summary>
    Sub New(ByVal Bezeichnung As String, ByVal Nummer As Integer)
        Inhalt_Bezeichnung = Bezeichnung
        Inhalt_Seitennummer = Nummer
    End Sub

    Public Property Bezeichnung() As String
        Get
            Return Inhalt_Bezeichnung
        End Get
        Set(ByVal value As String)
            Inhalt_Bezeichnung = value
        End Set
    End Property

    Public Property Seitennummer() As Integer
        Get
            Return Inhalt_Seitennummer
        End Get
        Set(ByVal value As Integer)
            Inhalt_Seitennummer = value
        End Set
    End Property
End Class

''' <summary>
''' One table line with twelve month values and a year value. It is declared Public, unlike the
''' Friend containers that hold lists of it.
''' </summary>
Public Class Class_Druck_Ergebnisse_Monatsbilanz
    Dim m_Bezeichnung As String
    ''' <summary>
    ''' True marks the line as a heading rather than a data line. It is stored as given; nothing
    ''' here clears the month values for heading lines.
    ''' </summary>
    Dim m_Ueberschrift As Boolean
    ''' <summary>
    ''' Unit text kept apart from the values, so the value strings carry only the number.
    ''' </summary>
    Dim m_Einheit As String
    ''' <summary>
    ''' Month values are Strings, so formatting such as decimal places and separators happens before
    ''' the row is built. Empty strings are accepted, as is Nothing.
    ''' </summary>
    Dim m_Januar As String
    Dim m_Februar As String
    Dim m_Maerz As String
    Dim m_April As String
    Dim m_Mai As String
    Dim m_Juni As String
    Dim m_Juli As String
    Dim m_August As String
    Dim m_September As String
    Dim m_Oktober As String
    Dim m_November As String
    Dim m_Dezember As String
    ''' <summary>
    ''' Year value, set fourth in the constructor although it is declared after the months.
    ''' </summary>
    Dim m_Jahr As String

    ''' <summary>
    ''' Arguments are positional, and Jahr comes before the twelve months. Example: New("Zeile",
    ''' False, "kWh", "1200", "100", ...) stores "1200" as Jahr and "100" as Januar. Swapping the
    ''' order shifts every month by one column without any error, because all of these parameters
    ''' are Strings.
    ''' </summary>
    Sub New(ByVal Bezeichnung As String, ByVal Ueberschrift As Boolean, ByVal Einheit As String, ByVal Jahr As String, ByVal Januar As String, ByVal Februar As String, ByVal Maerz As String, ByVal April As String, ByVal Mai As String, ByVal Juni As String, ByVal Juli As String, ByVal August As String, ByVal September As String, ByVal Oktober As String, ByVal November As String, ByVal Dezember As String)
        m_Bezeichnung = Bezeichnung
        m_Ueberschrift = Ueberschrift
        m_Einheit = Einheit
        ' Assigned in the same order as the parameters, so each parameter lands in the field of
        ' the same name.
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
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
    End Property
    ''' <summary>
    ''' Heading flag, readable and changeable after construction.
    ''' </summary>
    Public Property Ueberschrift() As Boolean
        Get
            Return m_Ueberschrift
        End Get
        Set(ByVal value As Boolean)
            m_Ueberschrift = value
        End Set
    End Property
    Public Property Einheit() As String
        Get
            Return m_Einheit
        End Get
        Set(ByVal value As String)
            m_Einheit = value
        End Set
    End Property
    ''' <summary>
    ''' Each month has its own field and property rather than one array, so code that walks all
    ''' twelve months must name each property.
    ''' </summary>
    Public Property Januar() As String
        Get
            Return m_Januar
        End Get
        Set(ByVal value As String)
            m_Januar = value
        End Set
    End Property
    Public Property Februar() As String
        Get
            Return m_Februar
        End Get
        Set(ByVal value As String)
            m_Februar = value
        End Set
    End Property
    Public Property Maerz() As String
        Get
            Return m_Maerz
        End Get
        Set(ByVal value As String)
            m_Maerz = value
        End Set
    End Property
    Public Property April() As String
        Get
            Return m_April
        End Get
        Set(ByVal value As String)
            m_April = value
        End Set
    End Property
    Public Property Mai() As String
        Get
            Return m_Mai
        End Get
        Set(ByVal value As String)
            m_Mai = value
        End Set
    End Property
    Public Property Juni() As String
        Get
            Return m_Juni
        End Get
        Set(ByVal value As String)
            m_Juni = value
        End Set
    End Property
    Public Property Juli() As String
        Get
            Return m_Juli
        End Get
        Set(ByVal value As String)
            m_Juli = value
        End Set
    End Property
    Public Property August() As String
        Get
            Return m_August
        End Get
        Set(ByVal value As String)
            m_August = value
        End Set
    End Property
    Public Property September() As String
        Get
            Return m_September
        End Get
        Set(ByVal value As String)
            m_September = value
        End Set
    End Property
    Public Property Oktober() As String
        Get
            Return m_Oktober
        End Get
        Set(ByVal value As String)
            m_Oktober = value
        End Set
    End Property
    Public Property November() As String
        Get
            Return m_November
        End Get
        Set(ByVal value As String)
            m_November = value
        End Set
    End Property
    Public Property Dezember() As String
        Get
            Return m_Dezember
        End Get
        Set(ByVal value As String)
            m_Dezember = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the value passed fourth to the constructor.
    ''' </summary>
    Public Property Jahr() As String
        Get
            Return m_Jahr
        End Get
        Set(ByVal value As String)
            m_Jahr = value
        End Set
    End Property
End Class

''' <summary>
''' Line type with the same twelve months, year and unit as Class_Druck_Ergebnisse_Monatsbilanz. In
''' place of the Boolean heading flag it carries an Integer line kind, which allows more than two
''' kinds of line.
''' </summary>
Public Class Class_Druck_Ergebnisse_Zone
    Dim m_Bezeichnung As String
    ''' <summary>
    ''' Line kind as a plain Integer. No set of allowed values is defined or checked here, so
    ''' whatever the caller passes is stored.
    ''' </summary>
    Dim m_Zeilenart As Integer
    Dim m_Einheit As String
    ''' <summary>
    ''' As in the monthly balance row, the month values are preformatted Strings.
    ''' </summary>
    Dim m_Januar As String
    Dim m_Februar As String
    Dim m_Maerz As String
    Dim m_April As String
    Dim m_Mai As String
    Dim m_Juni As String
    Dim m_Juli As String
    Dim m_August As String
    Dim m_September As String
    Dim m_Oktober As String
    Dim m_November As String
    Dim m_Dezember As String
    Dim m_Jahr As String

    ''' <summary>
    ''' Same positional order as the monthly balance constructor, except that the second argument is
    ''' an Integer: Bezeichnung, Zeilenart, Einheit, Jahr, then Januar to Dezember.
    ''' </summary>
    Sub New(ByVal Bezeichnung As String, ByVal Zeilenart As Integer, ByVal Einheit As String, ByVal Jahr As String, ByVal Januar As String, ByVal Februar As String, ByVal Maerz As String, ByVal April As String, ByVal Mai As String, ByVal Juni As String, ByVal Juli As String, ByVal August As String, ByVal September As String, ByVal Oktober As String, ByVal November As String, ByVal Dezember As String)
        m_Bezeichnung = Bezeichnung
        m_Zeilenart = Zeilenart
        m_Einheit = Einheit
        ' Jahr is set before the months, matching the parameter order.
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
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
    End Property
    ''' <summary>
    ''' Line kind, changeable after construction without any check.
    ''' </summary>
    Public Property Zeilenart() As Integer
        Get
            Return m_Zeilenart
        End Get
        Set(ByVal value As Integer)
            m_Zeilenart = value
        End Set
    End Property
    Public Property Einheit() As String
        Get
            Return m_Einheit
        End Get
        Set(ByVal value As String)
            m_Einheit = value
        End Set
    End Property
    ''' <summary>
    ''' Month properties read and write their own fields one by one; none of them is derived from
    ''' another.
    ''' </summary>
    Public Property Januar() As String
        Get
            Return m_Januar
        End Get
        Set(ByVal value As String)
            m_Januar = value
        End Set
    End Property
    Public Property Februar() As String
        Get
            Return m_Februar
        End Get
        Set(ByVal value As String)
            m_Februar = value
        End Set
    End Property
    Public Property Maerz() As String
        Get
            Return m_Maerz
        End Get
        Set(ByVal value As String)
            m_Maerz = value
        End Set
    End Property
    Public Property April() As String
        Get
            Return m_April
        End Get
        Set(ByVal value As String)
            m_April = value
        End Set
    End Property
    Public Property Mai() As String
        Get
            Return m_Mai
        End Get
        Set(ByVal value As String)
            m_Mai = value
        End Set
    End Property
    Public Property Juni() As String
        Get
            Return m_Juni
        End Get
        Set(ByVal value As String)
            m_Juni = value
        End Set
    End Property
    Public Property Juli() As String
        Get
            Return m_Juli
        End Get
        Set(ByVal value As String)
            m_Juli = value
        End Set
    End Property
    Public Property August() As String
        Get
            Return m_August
        End Get
        Set(ByVal value As String)
            m_August = value
        End Set
    End Property
    Public Property September() As String
        Get
            Return m_September
        End Get
        Set(ByVal value As String)
            m_September = value
        End Set
    End Property
    Public Property Oktober() As String
        Get
            Return m_Oktober
        End Get
        Set(ByVal value As String)
            m_Oktober = value
        End Set
    End Property
    Public Property November() As String
        Get
            Return m_November
        End Get
        Set(ByVal value As String)
            m_November = value
        End Set
    End Property
    Public Property Dezember() As String
        Get
            Return m_Dezember
        End Get
        Set(ByVal value As String)
            m_Dezember = value
        End Set
    End Property
    ''' <summary>
    ''' Year value, stored independently of the months; nothing here sums them or compares the year
    ''' value against them.
    ''' </summary>
    Public Property Jahr() As String
        Get
            Return m_Jahr
        End Get
        Set(ByVal value As String)
            m_Jahr = value
        End Set
    End Property
End Class
