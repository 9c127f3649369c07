Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.Misc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class Form_Allgemeines_NWB_18599
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no container-hosted components, and it
        ' must not be touched when disposing is False, because other managed objects may already
        ' be finalized then.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, even when components is Nothing, so the window handle and the
        ' child controls are still released.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Berechnungsart is 0 until code assigns it.
    ''' </summary>
    Dim Berechnungsart As Single
    ''' <summary>
    ''' Laden_Fertig is False on every new instance of the form until code sets it.
    ''' </summary>
    Dim Laden_Fertig As Boolean

End Class
