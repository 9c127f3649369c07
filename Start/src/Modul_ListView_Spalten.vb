Imports System.Runtime.CompilerServices

''' <summary>
''' The overview lists compute their column widths from the window width (VB_Version.MDI_Breite,
''' a Single). Columns.Add has no overload for such a width, so this one takes it and rounds it to
''' whole pixels.
''' </summary>
Public Module Modul_ListView_Spalten

    <Extension()>
    Public Function Add(ByVal Spalten As ListView.ColumnHeaderCollection, ByVal Text As String, ByVal Breite As Double, ByVal Ausrichtung As HorizontalAlignment) As ColumnHeader
        Return Spalten.Add(Text, CInt(Breite), Ausrichtung)
    End Function

End Module
