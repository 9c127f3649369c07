<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Anlage_4701_10_VDI_3805
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form-Designer generierter Code"

    ''' <summary>
    ''' Like every object field it stays Nothing until it is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#End Region

#Region "Klassenvariablen"

    ''' <summary>
    ''' The array is Nothing until it is dimensioned. Its element count is kept apart in
    ''' VB_VDI_Anzahl, so the array and the count have to be changed together.
    ''' </summary>
    Private VB_VDI() As VarVDI

    'Variable für die Anzahl der Elemente

    'Variable für den Nodes deren Value auf Nothing gesetzt werden soll


    ''' <summary>
    ''' An Integer field starts at 0, which is none of the listed codes. Until it is assigned, the
    ''' source matches no case.
    ''' </summary>
    Private VB_Quelle As Integer       '1 Raum, 2 Warmwasser,...
    ''' <summary>
    ''' Starts at 0, outside the codes 1 to 3, until it is assigned.
    ''' </summary>
    Private VB_Art As Integer          '1=Heizung, 2=Kühlung, 3=Klimaanlage (Aus Sicht des Systems)
    ''' <summary>
    ''' Starts at 0 until a selection is assigned.
    ''' </summary>
    Private VB_Auswahl As Integer       'Variable für die Datenauswahl

    'Für Speicherliste Warmwasser
    Private VB_Auswahl_WE_Speicher As Integer

#End Region


End Class
