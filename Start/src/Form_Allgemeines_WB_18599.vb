' Declares part of a Windows Forms form class, holding the designer's component container and two
' form-level fields visible to every partial part of the class.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinDock

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Allgemeines_WB_18599
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

#Region "Deklaration"

    ''' <summary>
    ''' Single-precision field that starts at 0 until it is assigned.
    ''' </summary>
    Dim Berechnungsart As Single

#End Region

    ''' <summary>
    ''' Flag that starts as False until it is set.
    ''' </summary>
    Dim Laden_Fertig As Boolean
End Class
