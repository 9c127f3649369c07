<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_Bauteilaufbauten_Typ
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Label_Typ = New System.Windows.Forms.Label()
        Me.Auswahl_Typ = New System.Windows.Forms.ComboBox()
        Me.Group_Bauteiltyp = New Infragistics.Win.Misc.UltraGroupBox()
        CType(Me.Group_Bauteiltyp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bauteiltyp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(477, 83)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 4
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Label_Typ
        '
        Me.Label_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Typ.Location = New System.Drawing.Point(14, 31)
        Me.Label_Typ.Name = "Label_Typ"
        Me.Label_Typ.Size = New System.Drawing.Size(100, 20)
        Me.Label_Typ.TabIndex = 110
        Me.Label_Typ.Text = "Bauteiltyp"
        Me.Label_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Typ
        '
        Me.Auswahl_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Typ.Location = New System.Drawing.Point(120, 34)
        Me.Auswahl_Typ.Name = "Auswahl_Typ"
        Me.Auswahl_Typ.Size = New System.Drawing.Size(442, 21)
        Me.Auswahl_Typ.TabIndex = 109
        '
        'Group_Bauteiltyp
        '
        Me.Group_Bauteiltyp.Controls.Add(Me.Auswahl_Typ)
        Me.Group_Bauteiltyp.Controls.Add(Me.Label_Typ)
        Me.Group_Bauteiltyp.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Bauteiltyp.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Bauteiltyp.Location = New System.Drawing.Point(5, 5)
        Me.Group_Bauteiltyp.Name = "Group_Bauteiltyp"
        Me.Group_Bauteiltyp.Size = New System.Drawing.Size(582, 72)
        Me.Group_Bauteiltyp.TabIndex = 111
        Me.Group_Bauteiltyp.Text = "Bauteiltyp"
        Me.Group_Bauteiltyp.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Form_Bauteil_Bauteilaufbauten_Typ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(592, 118)
        Me.ControlBox = False
        Me.Controls.Add(Me.Group_Bauteiltyp)
        Me.Controls.Add(Me.Button_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Bauteil_Bauteilaufbauten_Typ"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.Group_Bauteiltyp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bauteiltyp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Label_Typ As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Typ As System.Windows.Forms.ComboBox
    Friend WithEvents Group_Bauteiltyp As Infragistics.Win.Misc.UltraGroupBox
End Class
