Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Data.OleDb
Imports Steuerelement_Grafik_Anlage.Regelungsgrafik
Imports C1.Win.C1FlexGrid
Imports DevComponents.DotNetBar
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinExplorerBar
Imports System
Imports Infragistics.Win.Misc
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic

Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
End Class
