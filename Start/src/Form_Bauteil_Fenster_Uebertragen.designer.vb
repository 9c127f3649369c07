<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_Fenster_Uebertragen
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
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Group_Uebertragen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Zuordnung = New System.Windows.Forms.Label()
        Me.Check_Zuordnung = New System.Windows.Forms.CheckBox()
        Me.Label_UWert = New System.Windows.Forms.Label()
        Me.Check_Verglasung_Rahmen = New System.Windows.Forms.CheckBox()
        Me.Button_Uebertragen = New System.Windows.Forms.Button()
        Me.Group_Bauteile_Uebersicht = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_Bauteile = New System.Windows.Forms.ListView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label_Verschattung = New System.Windows.Forms.Label()
        Me.Check_Verschattung = New System.Windows.Forms.CheckBox()
        CType(Me.Group_Uebertragen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Uebertragen.SuspendLayout()
        CType(Me.Group_Bauteile_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bauteile_Uebersicht.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(747, 189)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Group_Uebertragen
        '
        Me.Group_Uebertragen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Uebertragen.Controls.Add(Me.Label_Verschattung)
        Me.Group_Uebertragen.Controls.Add(Me.Check_Verschattung)
        Me.Group_Uebertragen.Controls.Add(Me.Label_Zuordnung)
        Me.Group_Uebertragen.Controls.Add(Me.Check_Zuordnung)
        Me.Group_Uebertragen.Controls.Add(Me.Label_UWert)
        Me.Group_Uebertragen.Controls.Add(Me.Check_Verglasung_Rahmen)
        Me.Group_Uebertragen.Controls.Add(Me.Button_Uebertragen)
        Me.Group_Uebertragen.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Uebertragen.Location = New System.Drawing.Point(573, 12)
        Me.Group_Uebertragen.Name = "Group_Uebertragen"
        Me.Group_Uebertragen.Size = New System.Drawing.Size(284, 171)
        Me.Group_Uebertragen.TabIndex = 1
        Me.Group_Uebertragen.Text = "Übertragen"
        Me.Group_Uebertragen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_Zuordnung
        '
        Me.Label_Zuordnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zuordnung.Location = New System.Drawing.Point(15, 56)
        Me.Label_Zuordnung.Name = "Label_Zuordnung"
        Me.Label_Zuordnung.Size = New System.Drawing.Size(209, 16)
        Me.Label_Zuordnung.TabIndex = 137
        Me.Label_Zuordnung.Text = "Zuordnung"
        Me.Label_Zuordnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Zuordnung
        '
        Me.Check_Zuordnung.AutoSize = True
        Me.Check_Zuordnung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zuordnung.Location = New System.Drawing.Point(237, 59)
        Me.Check_Zuordnung.Name = "Check_Zuordnung"
        Me.Check_Zuordnung.Size = New System.Drawing.Size(15, 14)
        Me.Check_Zuordnung.TabIndex = 1
        Me.Check_Zuordnung.UseVisualStyleBackColor = False
        '
        'Label_UWert
        '
        Me.Label_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert.Location = New System.Drawing.Point(15, 30)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(209, 16)
        Me.Label_UWert.TabIndex = 133
        Me.Label_UWert.Text = "Verglasung/Rahmen"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Verglasung_Rahmen
        '
        Me.Check_Verglasung_Rahmen.AutoSize = True
        Me.Check_Verglasung_Rahmen.BackColor = System.Drawing.Color.Transparent
        Me.Check_Verglasung_Rahmen.Location = New System.Drawing.Point(237, 33)
        Me.Check_Verglasung_Rahmen.Name = "Check_Verglasung_Rahmen"
        Me.Check_Verglasung_Rahmen.Size = New System.Drawing.Size(15, 14)
        Me.Check_Verglasung_Rahmen.TabIndex = 0
        Me.Check_Verglasung_Rahmen.UseVisualStyleBackColor = False
        '
        'Button_Uebertragen
        '
        Me.Button_Uebertragen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Uebertragen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Uebertragen.Location = New System.Drawing.Point(15, 122)
        Me.Button_Uebertragen.Name = "Button_Uebertragen"
        Me.Button_Uebertragen.Size = New System.Drawing.Size(250, 31)
        Me.Button_Uebertragen.TabIndex = 3
        Me.Button_Uebertragen.Text = "Übertragen"
        Me.Button_Uebertragen.UseVisualStyleBackColor = True
        '
        'Group_Bauteile_Uebersicht
        '
        Me.Group_Bauteile_Uebersicht.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Bauteile_Uebersicht.Controls.Add(Me.ListView_Bauteile)
        Me.Group_Bauteile_Uebersicht.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Bauteile_Uebersicht.Location = New System.Drawing.Point(12, 12)
        Me.Group_Bauteile_Uebersicht.Name = "Group_Bauteile_Uebersicht"
        Me.Group_Bauteile_Uebersicht.Size = New System.Drawing.Size(555, 556)
        Me.Group_Bauteile_Uebersicht.TabIndex = 0
        Me.Group_Bauteile_Uebersicht.Text = "Übersicht Bauteile"
        Me.Group_Bauteile_Uebersicht.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ListView_Bauteile
        '
        Me.ListView_Bauteile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Bauteile.FullRowSelect = True
        Me.ListView_Bauteile.HideSelection = False
        Me.ListView_Bauteile.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Bauteile.MultiSelect = False
        Me.ListView_Bauteile.Name = "ListView_Bauteile"
        Me.ListView_Bauteile.Size = New System.Drawing.Size(543, 526)
        Me.ListView_Bauteile.TabIndex = 0
        Me.ListView_Bauteile.UseCompatibleStateImageBehavior = False
        Me.ListView_Bauteile.View = System.Windows.Forms.View.Details
        '
        'Timer1
        '
        '
        'Label_Verschattung
        '
        Me.Label_Verschattung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verschattung.Location = New System.Drawing.Point(15, 82)
        Me.Label_Verschattung.Name = "Label_Verschattung"
        Me.Label_Verschattung.Size = New System.Drawing.Size(209, 16)
        Me.Label_Verschattung.TabIndex = 139
        Me.Label_Verschattung.Text = "Verschattung"
        Me.Label_Verschattung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Verschattung
        '
        Me.Check_Verschattung.AutoSize = True
        Me.Check_Verschattung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Verschattung.Location = New System.Drawing.Point(237, 85)
        Me.Check_Verschattung.Name = "Check_Verschattung"
        Me.Check_Verschattung.Size = New System.Drawing.Size(15, 14)
        Me.Check_Verschattung.TabIndex = 2
        Me.Check_Verschattung.UseVisualStyleBackColor = False
        '
        'Form_Bauteil_Fenster_Uebertragen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(869, 580)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Group_Uebertragen)
        Me.Controls.Add(Me.Group_Bauteile_Uebersicht)
        Me.Name = "Form_Bauteil_Fenster_Uebertragen"
        Me.Text = "Form_Bauteil_Fenster_Uebertragen"
        CType(Me.Group_Uebertragen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Uebertragen.ResumeLayout(False)
        Me.Group_Uebertragen.PerformLayout()
        CType(Me.Group_Bauteile_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bauteile_Uebersicht.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Group_Uebertragen As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_Uebertragen As System.Windows.Forms.Button
    Friend WithEvents Group_Bauteile_Uebersicht As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Bauteile As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label_UWert As System.Windows.Forms.Label
    Friend WithEvents Check_Verglasung_Rahmen As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Zuordnung As System.Windows.Forms.Label
    Friend WithEvents Check_Zuordnung As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Verschattung As System.Windows.Forms.Label
    Friend WithEvents Check_Verschattung As System.Windows.Forms.CheckBox
End Class
