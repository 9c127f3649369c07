' Declares the controls and private state of a Windows Forms dialog, as one part of a partial
' class that inherits Form. Each control sits in a WithEvents field, so handler methods can bind
' to its events through Handles clauses. Below the controls come private fields for a part number,
' a loaded flag, the current Schichtbereich and a VarBauteilaufbauten value. Two families of
' arrays follow: one-dimensional lists for Materialgruppen and MaterialHerstellergruppen, and
' two-dimensional tables of material values and manufacturer values. The arrays in each family
' share a naming pattern and a rank.
Imports DLL_Structure.Class_Structure

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button_Schichtbereich_3 As System.Windows.Forms.Button
    Friend WithEvents Button_Schichtbereich_4 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' There are twenty-four items, Menu_Dicke_00 through Menu_Dicke_23, and they are declared out
    ''' of numeric order; the order of field declarations does not set their position in
    ''' ContextMenuStrip2.
    ''' </summary>
    Friend WithEvents Menu_Dicke_01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_00 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Dicke_23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label_Hinweis As System.Windows.Forms.Label
    Friend WithEvents Check_ohne_Glaserdiagram As System.Windows.Forms.CheckBox
    Friend WithEvents Label_ohne_Glaserdiagram As System.Windows.Forms.Label
    Friend WithEvents Label_UWert_Zuschlag As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' These NumericUpDown fields hold their Value as Decimal, and the control keeps it between its
    ''' Minimum and Maximum, so reads need no range check but do need conversion when stored into
    ''' Single fields.
    ''' </summary>
    Friend WithEvents Text_RSE As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_RSI As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_UWert_Zuschlag As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Auswahl_Norm_4108_3 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The tab page and group box come from the Infragistics library, not from
    ''' System.Windows.Forms.
    ''' </summary>
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Text_Tau_Temp_Innen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Klima_Temp As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Text_Dunst_Temp_Aussen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Dunst_Temp_Innen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Tau_Temp_Aussen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Innenseite_1 As System.Windows.Forms.Label
    Friend WithEvents Label_Verdunstungsperiode As System.Windows.Forms.Label
    Friend WithEvents Label_Tauperiode As System.Windows.Forms.Label
    Friend WithEvents Label_Aussenseite_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Aussenseite_1 As System.Windows.Forms.Label
    Friend WithEvents Label_Innenseite_2 As System.Windows.Forms.Label
    Friend WithEvents Box_Klima_editieren As Infragistics.Win.Misc.UltraGroupBox

    ''' <summary>
    ''' VB_Nummer_Bauteil is a Single, which holds whole numbers exactly only up to 16,777,216;
    ''' above that, neighbouring numbers can collapse to the same value.
    ''' </summary>
    Private VB_Nummer_Bauteil As Single                                ' Bauteilnummer
    ''' <summary>
    ''' VB_Bauteil_geladen starts as False, the Boolean default, until code assigns it.
    ''' </summary>
    Private VB_Bauteil_geladen As Boolean

    ' Schichtbereiche
    Private Aktueller_Schichtbereich As Single

    ' Bauteilaufbau
    Dim Bauteilaufbau As VarBauteilaufbauten

    ' 1.8.1 Bauteilbezeichnungsdatenbank
    Dim DB_Materialgruppen As String()
    ''' <summary>
    ''' These arrays are declared without bounds, so they stay Nothing until assigned, and reading
    ''' Length or an element before that throws NullReferenceException; the Anzahl counts are kept
    ''' as Single, not Integer.
    ''' </summary>
    Dim DB_MaterialgruppenDatei As String()
    Dim DB_MaterialgruppenAnzahl As Single
    Dim DB_MaterialHerstellergruppen As String()
    Dim DB_MaterialHerstellergruppenDatei As String()
    Dim DB_MaterialHerstellergruppenBild As String()
    Dim DB_MaterialHerstellergruppenAnzahl As Single

    ' Bauteilbezeichungsdatenbank sortiert
    Dim VB_BT_BEZEICHNUNG(,) As String
    ''' <summary>
    ''' VB_BT_DICHTE through VB_BT_MueMax are unsized two-dimensional Single tables beside the
    ''' string table VB_BT_BEZEICHNUNG; ReDim Preserve on any of them can change only the last
    ''' dimension.
    ''' </summary>
    Dim VB_BT_DICHTE(,) As Single
    Dim VB_BT_CWIRK(,) As Single
    Dim VB_BT_Lambda(,) As Single
    Dim VB_BT_Schraffur(,) As Single
    Dim VB_BT_MueMin(,) As Single
    Dim VB_BT_MueMax(,) As Single

    ' Hersteller des Materials
    Dim VB_BT_Hersteller_Anzahl() As Integer
    ''' <summary>
    ''' The Hersteller tables repeat the VB_BT_ columns and sit next to the one-dimensional Integer
    ''' array VB_BT_Hersteller_Anzahl.
    ''' </summary>
    Dim VB_BT_Hersteller_BEZEICHNUNG(,) As String
    Dim VB_BT_Hersteller_DICHTE(,) As Single
    Dim VB_BT_Hersteller_CWIRK(,) As Single
    Dim VB_BT_Hersteller_Lambda(,) As Single
    Dim VB_BT_Hersteller_Schraffur(,) As Single
    Dim VB_BT_Hersteller_MueMin(,) As Single
    Dim VB_BT_Hersteller_MueMax(,) As Single
    ''' <summary>
    ''' Only the Hersteller family has Dicke, Bild and Flyer columns; Bild is typed Single, while
    ''' Flyer is the only string column besides the designation.
    ''' </summary>
    Dim VB_BT_Hersteller_Dicke(,) As Single
    Dim VB_BT_Hersteller_Bild(,) As Single
    Dim VB_BT_Hersteller_Flyer(,) As String

End Class
