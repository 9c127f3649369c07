' Tracks form names in one shared list: opening adds a name, closing removes one occurrence, the
' query reports whether a name is still present, and clearing empties the list.
Option Infer On


Public Class Modul_Form_geoeffnet

    Private Shared Formarray As New ArrayList

    Public Shared Function formularoeffnen(ByVal mform As String) As Boolean
        formularoeffnen = Nothing
        ' Duplicates are kept, so a name added twice needs two formschliessen calls before
        ' formularoffen returns False.
        Formarray.Add(mform)
    End Function

    Public Shared Function formularoffen(ByVal mform As String) As Boolean
        Dim mresult As Int32 = -1
        Formarray.Sort()
        mresult = Formarray.IndexOf(mform)
        If mresult <> -1 Then
            Return True
        Else
            Return False
        End If
    End Function


    Public Shared Function formschliessen(ByVal mform As String) As Boolean
        formschliessen = Nothing
        Formarray.Remove(mform)
    End Function

    Public Shared Sub form_clear()
        Formarray.Clear()
    End Sub
End Class
