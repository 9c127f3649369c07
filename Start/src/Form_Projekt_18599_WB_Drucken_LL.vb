' Designer-generated partial class declaring the controls of a Windows Forms form: export and
' template menu items, a split container, a style combo box, a refresh button, a list view,
' several chart controls, two List & Label preview controls, three timers, a progress panel and a
' graphic control. It also declares two integer counters and a Boolean flag. Its Dispose override
' releases the designer's component container before the base form tears down.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' Components are released only on explicit disposal (disposing True), not during
            ' finalization; components stays Nothing when no container-owned component was added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Menu_Export_EEWaermG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_SommerlicherWaermeschutz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Normen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Auswahl_Style As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Aktualisieren As System.Windows.Forms.Button
    Friend WithEvents ListView_Auswahl As System.Windows.Forms.ListView
    Friend WithEvents Chart_P5 As Chart_Spline_Jahr_3D
    Friend WithEvents Chart_Balken_Bauteile1 As Chart_Balken_Bauteile_3D
    Friend WithEvents Chart1 As dotnetCHARTING.WinForms.Chart
    ''' <summary>
    ''' WithEvents on these fields lets handlers bind to their events through Handles clauses
    ''' anywhere in the partial class.
    ''' </summary>
    Friend WithEvents PreviewControl_Zwischenspeicher As combit.Reporting.ListLabelPreviewControl
    Friend WithEvents PreviewControl As combit.Reporting.ListLabelPreviewControl
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Steuerelement_Grafik_Anlage_Lueftung As Global.Steuerelement_Grafik_Anlage.Steuerelement_Grafik_Anlage_Lueftung
    Friend WithEvents Menu_Vorlage_Zonen_Uebersicht As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Zonen_Detail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Beleuchtung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Nutzungsrandbedingungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents ListLabel As combit.Reporting.ListLabel
    Friend WithEvents Text_Druckvorgang As System.Windows.Forms.TextBox
    Friend WithEvents Panel_Druckvorgang As System.Windows.Forms.Panel
    Friend WithEvents Circular_Druckvorgang As DevComponents.DotNetBar.Controls.CircularProgress
    Friend WithEvents Grafik_KfW_WB_18599 As Grafik_KfW_WB_4108

    ''' <summary>
    ''' Both counters start at 0 and Design starts as False until code assigns them.
    ''' </summary>
    Private Anzahl_Seiten As Integer
    Private Anzahl_Druckvorlagen As Integer

    Private Design As Boolean

End Class
