' Declares the controls and form-level state of a Windows Forms dialog. For several
' building-element kinds (wall, window, floor slab, ceiling, roof, roof window, side space,
' cellar) it pairs a panel with a button. It also keeps a file name, an imported gross volume and
' one "Aktiv" value per kind. WithEvents lets Handles clauses anywhere in this partial class
' attach to these controls' events.
Imports System.Xml.Serialization
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Arcon_XML_Import
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope makes these controls reachable from other code in the same assembly, not only
    ''' from the form itself.
    ''' </summary>
    Friend WithEvents Button_Wand_Loeschen_zuweisen As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button_Fenster_Loeschen_zuweisen As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button_Sohle_Loeschen_zuweisen As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button_Decke_Loeschen_zuweisen As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button_Dach_Loeschen_zuweisen As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Button_Dachfenster_Loeschen_zuweisen As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button_Abseite_Loeschen_zuweisen As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Button_Keller_Loeschen_zuweisen As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Panel9 through Panel16 have no paired button declared here.
    ''' </summary>
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel

#Region "Variablendeklaration"

    'Allgemeine Daten 
    Dim VB_Dateiname As String

    'Bauteilaufbau -Rechenverfahren 1

    'Bauteilaufbau -Rechenverfahren 2
    Dim VB_Import_Bruttovolumen As Single


    ''' <summary>
    ''' These fields are Single, not Boolean, so each can hold any numeric value. Dim at class level
    ''' makes them Private, and each new form instance starts them at 0.
    ''' </summary>
    Dim Zone_Aktiv As Single
    Dim Raum_Aktiv As Single
    Dim Wand_Aktiv As Single
    Dim Fenster_Aktiv As Single
    Dim Sohle_Aktiv As Single
    Dim Decke_Aktiv As Single
    Dim Dach_Aktiv As Single
    Dim Dachfenster_Aktiv As Single
    Dim Abseite_Aktiv As Single
    Dim Keller_Aktiv As Single
    Dim Bauteil_Aktiv As Single

#End Region


End Class
