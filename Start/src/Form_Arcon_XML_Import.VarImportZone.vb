' Adds to the import form a value structure holding one zone record: a Long identifier, a String,
' a Boolean flag and four Single figures.
Partial Public Class Form_Arcon_XML_Import
    Inherits System.Windows.Forms.Form

#Region "Structures"
    ''' <summary>
    ''' Structure with import Information
    ''' </summary>
    Public Structure VarImportZone
        ''' <summary>
        ''' As a structure field, this starts at zero in a new instance until the import assigns it.
        ''' </summary>
        Public Zone_ID As Long
        Public Bezeichnung As String
        Public Beheizt As Boolean
        ''' <summary>
        ''' Single keeps about seven significant digits, so very large values lose precision.
        ''' </summary>
        Public Nettoflaeche As Single
        Public Bruttoflaeche As Single
        Public Nettovolumen As Single
        Public Bruttovolumen As Single
    End Structure
#End Region


End Class
