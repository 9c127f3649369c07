<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Projekt_18599_NWB_MZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Berechnungsergebnisse As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Projekt As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Button_OK As Button
    Friend WithEvents Button_Aktualisieren As Button
    Friend WithEvents Chart_PE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ListView_Ergebnisse As ListView
    Friend WithEvents UltraTabControl_Projekt As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_EE As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_EE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents Group_ET As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_ET As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabControl_Referenzgebaeude As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Referenzgebaeude As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_Ref_PE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Ref_EE As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_Ref_EE As dotnetCHARTING.WinForms.Chart
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Ref_ET As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Chart_Ref_ET As dotnetCHARTING.WinForms.Chart
    Friend WithEvents ListView_PE As ListView
    Friend WithEvents ListView_PE_Ref As ListView
    Friend WithEvents ListView_EE As ListView
    Friend WithEvents ListView_ET As ListView
    Friend WithEvents ListView_EE_Ref As ListView
    Friend WithEvents ListView_ET_Ref As ListView
End Class
