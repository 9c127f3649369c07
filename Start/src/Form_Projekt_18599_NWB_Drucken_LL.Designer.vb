<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Projekt_18599_NWB_Drucken_LL
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListLabel = New combit.Reporting.ListLabel(Me.components)
        Me.PreviewControl = New combit.Reporting.ListLabelPreviewControl(Me.components)
        Me.Button_Aktualisieren = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PreviewControl
        '
        Me.PreviewControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewControl.Name = "PreviewControl"
        Me.PreviewControl.TabIndex = 1
        '
        'Button_Aktualisieren
        '
        Me.Button_Aktualisieren.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button_Aktualisieren.Name = "Button_Aktualisieren"
        Me.Button_Aktualisieren.Size = New System.Drawing.Size(800, 28)
        Me.Button_Aktualisieren.TabIndex = 0
        Me.Button_Aktualisieren.Text = "Aktualisieren"
        '
        'Form_Projekt_18599_NWB_Drucken_LL
        '
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.PreviewControl)
        Me.Controls.Add(Me.Button_Aktualisieren)
        Me.Name = "Form_Projekt_18599_NWB_Drucken_LL"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ListLabel As combit.Reporting.ListLabel
    Friend WithEvents PreviewControl As combit.Reporting.ListLabelPreviewControl
    Friend WithEvents Button_Aktualisieren As System.Windows.Forms.Button

End Class
