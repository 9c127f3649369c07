' Holds one table-of-contents entry, a heading text and its page number, both set in the
' constructor and later readable or changeable through properties with no checks.
Imports combit.ListLabel27
Imports System.Data.OleDb

Class Class_Druck_4108_Inhaltsverzeichnis

    Private Inhalt_Bezeichnung As String
    Private Inhalt_Seitennummer As Integer

    ''' <summary>
    ''' The page number is stored as given; zero or negative values are not rejected.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String, ByVal Nummer As Integer)

        Inhalt_Bezeichnung = Bezeichnung
        Inhalt_Seitennummer = Nummer

    End Sub

    Public Property Bezeichnung() As String
        Get
            Bezeichnung = Inhalt_Bezeichnung
        End Get
        Set(value As String)
            Inhalt_Bezeichnung = value
        End Set
    End Property

    Public Property Seitennummer() As Integer
        Get
            Seitennummer = Inhalt_Seitennummer
        End Get
        Set(value As Integer)
            Inhalt_Seitennummer = value
        End Set
    End Property

End Class
