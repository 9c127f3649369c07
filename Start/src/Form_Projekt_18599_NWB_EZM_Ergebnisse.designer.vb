<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Projekt_18599_NWB_EZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_Projekt As System.Windows.Forms.ListView
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents UltraTabControl_Projekt As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Projekt As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_PE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabControl_Referenzgebaeude As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_Referenzgebaeude As System.Windows.Forms.ListView
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Referenzgebaeude As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_Ref_PE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Group_Berechnungsergebnisse As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Ergebnisse As System.Windows.Forms.ListView
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_PE As System.Windows.Forms.ListView
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_PE_Ref As System.Windows.Forms.ListView
    Friend WithEvents ListView_EE As System.Windows.Forms.ListView
    Friend WithEvents Group_EE As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_EE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents ListView_ET As System.Windows.Forms.ListView
    Friend WithEvents Group_ET As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_ET As dotnetCHARTING.WinForms.Chart
    Friend WithEvents ListView_EE_Ref As System.Windows.Forms.ListView
    Friend WithEvents Group_Ref_EE As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_Ref_EE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents ListView_ET_Ref As System.Windows.Forms.ListView
    Friend WithEvents Group_Ref_ET As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_Ref_ET As dotnetCHARTING.WinForms.Chart

End Class
