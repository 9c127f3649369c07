' Designer-side declarations for a Windows Forms results window: an OK button, an outer tab
' control, and two nested tab controls, one for the project and one for the reference building.
' Each nested tab control carries a ListView, and its PE, EE and ET pages each pair a ListView
' with an UltraGroupBox and a dotnetCHARTING chart. A timer and a Grafik_KfW_WB_4108 control
' complete the set. Dispose frees the components container first and then lets the base form
' release its handle and child controls.
Option Strict Off
Imports Microsoft.VisualBasic.Compatibility

Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Projekt_18599_WB_Ergebnisse
	Inherits System.Windows.Forms.Form

#Region "Vom Windows Form Designer generierter Code "

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' The Try/Finally makes MyBase.Dispose run even if disposing the components container
		' throws, so the form's own resources are still released.
		Try
			' disposing is True when called through Dispose and False from the finalizer; managed
			' components are only touched in the first case.
			If disposing Then
				' components stays Nothing if no container-owned component was ever created, so
				' the check avoids a NullReferenceException.
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is WithEvents so that methods with Handles clauses can bind to its
    ''' events, and Friend so code elsewhere in the assembly can reach it.
    ''' </summary>
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' Project tab control: its shared page and page controls host the ListView plus the PE, EE and
    ''' ET ListView/group/chart sets below.
    ''' </summary>
    Friend WithEvents UltraTabControl_Projekt As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_Projekt As System.Windows.Forms.ListView
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_PE As System.Windows.Forms.ListView
    Friend WithEvents Group_Projekt As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_PE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_EE As System.Windows.Forms.ListView
    Friend WithEvents Group_EE As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_EE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_ET As System.Windows.Forms.ListView
    Friend WithEvents Group_ET As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_ET As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' Reference-building tab control, mirroring the project set with _Ref names so both sides can
    ''' be filled the same way.
    ''' </summary>
    Friend WithEvents UltraTabControl_Referenzgebaeude As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_Referenzgebaeude As System.Windows.Forms.ListView
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_PE_Ref As System.Windows.Forms.ListView
    Friend WithEvents Group_Referenzgebaeude As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_Ref_PE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_EE_Ref As System.Windows.Forms.ListView
    Friend WithEvents Group_Ref_EE As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_Ref_EE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_ET_Ref As System.Windows.Forms.ListView
    Friend WithEvents Group_Ref_ET As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_Ref_ET As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Berechnungsergebnisse As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Ergebnisse As System.Windows.Forms.ListView
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may update these
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents UltraTabPageControl12 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' Custom control type from the Start namespace, hosted on its own tab page.
    ''' </summary>
    Friend WithEvents Grafik_KfW_WB_4108 As Start.Grafik_KfW_WB_4108
#End Region
End Class
