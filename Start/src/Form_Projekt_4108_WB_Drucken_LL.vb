' Holds the designer-side part of a Windows Forms form: its Dispose override, plus the menu items,
' charts, timers, progress panel and combit ListLabel reporting component it declares WithEvents.
' Event handlers elsewhere in the partial class can bind to these controls through Handles
' clauses. The three plain fields at the end hold form state.
Imports combit.Reporting
Imports System.Globalization  'erforderlich für das Datum als Zahl
Imports System.Threading
Imports System.Globalization.CultureInfo
Imports System.Xml.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not during
            ' finalization. The Nothing check covers a form whose designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call runs last so the form's handle and child controls are torn down after
            ' the components they may depend on.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in the class subscribe to these items' events with Handles clauses,
    ''' and rebinds them whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents Menu_Export_SommerlicherWaermeschutz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Normen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Chart1 As dotnetCHARTING.WinForms.Chart
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Menu_Vorlage_Kopf_Fusszeile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Auswahl_Style As System.Windows.Forms.ComboBox
    Friend WithEvents Menu_Vorlage_Kopf_Fusszeile_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Kopf_Fusszeile_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Kopf_Fusszeile_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Chart_Balken_Bauteile1 As Chart_Balken_Bauteile_3D
    Friend WithEvents Chart_P5 As Chart_Spline_Jahr_3D
    Friend WithEvents Menu_Vorlage_Strom_P5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Strom_P5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Bauteilnachweis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Deckblatt_Bauteilnachweis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Bauteile_Mindestwaermeschutz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Bauteile_Mindestwaermeschutz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Grafik_KfW_WB_4108 As Grafik_KfW_WB_4108
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Panel_Druckvorgang As System.Windows.Forms.Panel
    Friend WithEvents Text_Druckvorgang As System.Windows.Forms.TextBox
    Friend WithEvents Circular_Druckvorgang As DevComponents.DotNetBar.Controls.CircularProgress
    ''' <summary>
    ''' ListLabel_SE is declared WithEvents, so reporting events it raises can be handled in this
    ''' class like control events.
    ''' </summary>
    Friend WithEvents ListLabel_SE As combit.Reporting.ListLabel
    Friend WithEvents Menu_Vorlage_Deckblatt_Anbau As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Ergebnisse_Anbau As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Energieausweis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Energieausweis As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim fields are Private and start at 0 and False until code in the class assigns
    ''' them.
    ''' </summary>
    Dim Anzahl_Seiten As Integer
    Dim Anzahl_Druckvorlagen As Integer
    Dim Design As Boolean
End Class
