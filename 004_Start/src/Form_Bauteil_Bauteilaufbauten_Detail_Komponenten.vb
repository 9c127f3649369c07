Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Shared

Partial Public Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

End Class
