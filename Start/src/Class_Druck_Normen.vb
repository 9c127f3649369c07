''' <summary>
''' Holds two strings that the constructor sets and that the read/write properties pass through
''' unchanged, with no parsing, trimming or validation.
''' </summary>
Public Class Class_Druck_Normen
#Region "Eigenschaften"
    Private m_Bezeichnung As String
    Private m_Ausgabedatum As String

#End Region

    ''' <summary>
    ''' The argument order is Ausgabedatum first, then Bezeichnung, which is the reverse of the
    ''' field order, so a call with the two swapped still compiles and silently stores them in the
    ''' wrong fields.
    ''' </summary>
    Public Sub New(ByVal Ausgabedatum As String, ByVal Bezeichnung As String)
        m_Bezeichnung = Bezeichnung
        m_Ausgabedatum = Ausgabedatum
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
    Public Property Ausgabedatum() As String
        Get
            Return Me.m_Ausgabedatum
        End Get
        Set(ByVal Value As String)
            Me.m_Ausgabedatum = Value
        End Set
    End Property
#End Region

End Class
