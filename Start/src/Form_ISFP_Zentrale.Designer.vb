<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ISFP_Zentrale
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Group_Fahrplan = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_Fahrplan = New System.Windows.Forms.ListView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        CType(Me.Group_Fahrplan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Fahrplan.SuspendLayout()
        Me.SuspendLayout()
        '
        'Group_Fahrplan
        '
        Me.Group_Fahrplan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Group_Fahrplan.Controls.Add(Me.ListView_Fahrplan)
        Me.Group_Fahrplan.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Fahrplan.Location = New System.Drawing.Point(10, 39)
        Me.Group_Fahrplan.Name = "Group_Fahrplan"
        Me.Group_Fahrplan.Size = New System.Drawing.Size(166, 615)
        Me.Group_Fahrplan.TabIndex = 17
        Me.Group_Fahrplan.Text = "MeinSanierungsfahrplan"
        Me.Group_Fahrplan.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'ListView_Fahrplan
        '
        Me.ListView_Fahrplan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Fahrplan.FullRowSelect = True
        Me.ListView_Fahrplan.HideSelection = False
        Me.ListView_Fahrplan.Location = New System.Drawing.Point(3, 21)
        Me.ListView_Fahrplan.MultiSelect = False
        Me.ListView_Fahrplan.Name = "ListView_Fahrplan"
        Me.ListView_Fahrplan.Size = New System.Drawing.Size(160, 591)
        Me.ListView_Fahrplan.TabIndex = 1
        Me.ListView_Fahrplan.UseCompatibleStateImageBehavior = False
        Me.ListView_Fahrplan.View = System.Windows.Forms.View.Details
        '
        'Timer1
        '
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(751, 11)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 19
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(635, 11)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 20
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Form_ISFP_Zentrale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(871, 665)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Group_Fahrplan)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form_ISFP_Zentrale"
        Me.Text = "Form_ISFP_Zentrale"
        CType(Me.Group_Fahrplan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Fahrplan.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_Fahrplan As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Fahrplan As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
End Class
