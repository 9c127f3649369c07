' Removes the navigation overflow quick-customize button from the explorer bar's element tree
' whenever that element is about to build its children, so it is not displayed.
Imports Infragistics.Win.UltraWinExplorerBar

Public Class Modul_Button_Filter
  Implements Infragistics.Win.IUIElementCreationFilter

#Region "IUIElementCreationFilter Members"

  Public Function BeforeCreateChildElements(ByVal parent As Infragistics.Win.UIElement) As Boolean Implements Infragistics.Win.IUIElementCreationFilter.BeforeCreateChildElements

    ' The element is only detached when it has a parent.
    If TypeOf parent Is NavigationOverflowQuickCustomizeButtonUIElement And parent.Parent IsNot Nothing Then
      parent.Parent.ChildElements.Remove(parent)
    End If

    ' Returning False lets default child creation continue.
    Return False

  End Function

  Public Sub AfterCreateChildElements(ByVal parent As Infragistics.Win.UIElement) Implements Infragistics.Win.IUIElementCreationFilter.AfterCreateChildElements

  End Sub

#End Region

End Class
