' Lets ListBox and ComboBox entries carry an extra value beside their text by storing them as
' ListItem objects. SetItemData wraps a plain entry on first use, GetItemData reads the value
' back, and Support forwards to both.
Imports System.Windows.Forms
Imports Start

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

Public Module VB6Compatibility
    ''' <summary>
    ''' Other control types raise ArgumentException and an index outside 0 to Items.Count - 1 raises
    ''' ArgumentOutOfRangeException, but an in-range entry that is not a ListItem yields Nothing.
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
            Throw New ArgumentException("Nur ListBox oder ComboBox werden unterstützt.")
        End If
        ' Reached only when a valid index holds something other than a ListItem, such as a plain
        ' string.
        Return Nothing
    End Function

    ''' <summary>
    ''' Stores itemData on the entry at index, so GetItemData gives it back. An entry that is not yet
    ''' a ListItem is replaced by a ListItem with the same text.
    ''' </summary>
    Public Sub SetItemData(ctrl As Object, index As Integer, itemData As Object)
        Dim items As IList
        If TypeOf ctrl Is ListBox Then
            items = CType(ctrl, ListBox).Items
        ElseIf TypeOf ctrl Is ComboBox Then
            items = CType(ctrl, ComboBox).Items
        Else
            Throw New ArgumentException("Nur ListBox oder ComboBox werden unterstützt.")
        End If
        ' The index is not range-checked here, so a bad index fails in the list's own indexer.
        Dim li = TryCast(items(index), ListItem)
        If li IsNot Nothing Then
            li.ItemData = itemData
        Else
            ' For example, a plain string "Apple" at index 0 becomes ListItem("Apple", 5) after
            ' SetItemData(ctrl, 0, 5), so GetItemData(ctrl, 0) then returns 5.
            items(index) = New ListItem(items(index).ToString(), itemData)
        End If
    End Sub

End Module

''' <summary>
''' The same routines under the name that calls such as Support.GetItemData use.
''' </summary>
Public NotInheritable Class Support
    Public Shared Function GetItemData(ctrl As Object, index As Integer) As Object
        Return VB6Compatibility.GetItemData(ctrl, index)
    End Function

    Public Shared Sub SetItemData(ctrl As Object, index As Integer, itemData As Object)
        VB6Compatibility.SetItemData(ctrl, index, itemData)
    End Sub
End Class

End Namespace
