' Declares part of a designer-generated Windows Forms form class, holding a component container
' and two private fields.
#Region "Imports"
Imports Microsoft.VisualBasic
Imports Infragistics.Shared
Imports System.Runtime.InteropServices 'Ermöglicht den Zugriff auf COM-Schnittstellen
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2014
   Inherits System.Windows.Forms.Form

#Region "Komponenten mit Ereignissen deklarieren"
   ''' <summary>
   ''' Starts as Nothing until assigned.
   ''' </summary>
   Private components As System.ComponentModel.IContainer
   ''' <summary>
   ''' Single value that starts at 0 until set.
   ''' </summary>
   Private Ausdrucktyp As Single
   ''' <summary>
   ''' Starts as False until set.
   ''' </summary>
   Private Speichern_OK As Boolean
#End Region


End Class
