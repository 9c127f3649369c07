<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button_Wiki_einzel As Button

    ' Sofortbeenden ist ein Zeiger, der je nachdem ob auf den Button Sofortbeenden geklickt wurde, 0 oder grösser 0 ist...

    ''' <summary>
    ''' Marks the generated Dispose so the debugger steps over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Dispose(True) comes from an explicit Dispose call and releases the designer's component
        ' container; a finalizer call passes False and skips it. The container stays Nothing when
        ' the form holds no component that needs it.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
