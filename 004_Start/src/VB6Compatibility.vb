Imports System.Windows.Forms

Public Module VB6Compatibility
    ''' <summary>
    ''' Returns ItemData of the entry at index, or Nothing when that entry is not a ListItem.
    ''' </summary>
    Public Function GetItemData(ctrl As Object, index As Integer) As Object
        If TypeOf ctrl Is ListBox Then
            Dim lst = CType(ctrl, ListBox)
            If index >= 0 AndAlso index < lst.Items.Count Then
                Dim li = TryCast(lst.Items(index), ListItem)
                If li IsNot Nothing Then
                    Return li.ItemData
                End If
            Else
                ' An index outside 0 to Items.Count - 1 throws instead of returning Nothing.
                Throw New ArgumentOutOfRangeException("index")
            End If
        ElseIf TypeOf ctrl Is ComboBox Then
            Dim cbo = CType(ctrl, ComboBox)
            If index >= 0 AndAlso index < cbo.Items.Count Then
                Dim li = TryCast(cbo.Items(index), ListItem)
                If li IsNot Nothing Then
                    Return li.ItemData
                End If
            Else
                Throw New ArgumentOutOfRangeException("index")
            End If
        Else
            ' Any other control, including Nothing, ends here.
            Throw New ArgumentException("Nur ListBox oder ComboBox werden unterstützt.")
        End If
        Return Nothing
    End Function

End Module
