' Designer-generated partial Windows Forms form holding its component container and one
' single-precision numeric field.
Imports System.Math
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Projekt_18599_NWB_MZM_Zone_Detail
	Inherits System.Windows.Forms.Form

	'Wird vom Windows Form-Designer benötigt.
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Starts at zero until assigned; Single stores fractional values with limited precision.
	''' </summary>
	Private VB_Nummer_Zonen As Single

End Class
