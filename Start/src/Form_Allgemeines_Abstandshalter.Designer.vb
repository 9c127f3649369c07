<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Abstandshalter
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
        Me.Group_Abstandshalter_Uebersicht = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_Abstandshalter = New System.Windows.Forms.ListView()
        Me.Button_DIN = New System.Windows.Forms.Button()
        Me.Button_Standard = New System.Windows.Forms.Button()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Group_Abstandshalter_Detail = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Name = New System.Windows.Forms.TextBox()
        Me.Text_UWert = New System.Windows.Forms.NumericUpDown()
        Me.Label_Name = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label_UWert_Abstandshalter = New System.Windows.Forms.Label()
        CType(Me.Group_Abstandshalter_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Abstandshalter_Uebersicht.SuspendLayout()
        CType(Me.Group_Abstandshalter_Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Abstandshalter_Detail.SuspendLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Group_Abstandshalter_Uebersicht
        '
        Me.Group_Abstandshalter_Uebersicht.Controls.Add(Me.ListView_Abstandshalter)
        Me.Group_Abstandshalter_Uebersicht.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Abstandshalter_Uebersicht.Location = New System.Drawing.Point(12, 49)
        Me.Group_Abstandshalter_Uebersicht.Name = "Group_Abstandshalter_Uebersicht"
        Me.Group_Abstandshalter_Uebersicht.Size = New System.Drawing.Size(316, 341)
        Me.Group_Abstandshalter_Uebersicht.TabIndex = 1
        Me.Group_Abstandshalter_Uebersicht.Text = "Übersicht Abstandshalter"
        Me.Group_Abstandshalter_Uebersicht.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'ListView_Abstandshalter
        '
        Me.ListView_Abstandshalter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Abstandshalter.FullRowSelect = True
        Me.ListView_Abstandshalter.HideSelection = False
        Me.ListView_Abstandshalter.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Abstandshalter.MultiSelect = False
        Me.ListView_Abstandshalter.Name = "ListView_Abstandshalter"
        Me.ListView_Abstandshalter.Size = New System.Drawing.Size(304, 311)
        Me.ListView_Abstandshalter.TabIndex = 0
        Me.ListView_Abstandshalter.UseCompatibleStateImageBehavior = False
        Me.ListView_Abstandshalter.View = System.Windows.Forms.View.Details
        '
        'Button_DIN
        '
        Me.Button_DIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_DIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_DIN.Location = New System.Drawing.Point(473, 12)
        Me.Button_DIN.Name = "Button_DIN"
        Me.Button_DIN.Size = New System.Drawing.Size(110, 31)
        Me.Button_DIN.TabIndex = 10
        Me.Button_DIN.Text = "DIN Werte"
        Me.Button_DIN.UseVisualStyleBackColor = True
        '
        'Button_Standard
        '
        Me.Button_Standard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Standard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Standard.Location = New System.Drawing.Point(333, 12)
        Me.Button_Standard.Name = "Button_Standard"
        Me.Button_Standard.Size = New System.Drawing.Size(134, 31)
        Me.Button_Standard.TabIndex = 9
        Me.Button_Standard.Text = "Als Standard sichern"
        Me.Button_Standard.UseVisualStyleBackColor = True
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(705, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 8
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(589, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 7
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Group_Abstandshalter_Detail
        '
        Me.Group_Abstandshalter_Detail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Abstandshalter_Detail.Controls.Add(Me.Label20)
        Me.Group_Abstandshalter_Detail.Controls.Add(Me.Label_UWert_Abstandshalter)
        Me.Group_Abstandshalter_Detail.Controls.Add(Me.Text_Name)
        Me.Group_Abstandshalter_Detail.Controls.Add(Me.Text_UWert)
        Me.Group_Abstandshalter_Detail.Controls.Add(Me.Label_Name)
        Me.Group_Abstandshalter_Detail.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Abstandshalter_Detail.Location = New System.Drawing.Point(334, 49)
        Me.Group_Abstandshalter_Detail.Name = "Group_Abstandshalter_Detail"
        Me.Group_Abstandshalter_Detail.Size = New System.Drawing.Size(481, 341)
        Me.Group_Abstandshalter_Detail.TabIndex = 6
        Me.Group_Abstandshalter_Detail.Text = "Abstandshalter Details"
        Me.Group_Abstandshalter_Detail.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_Name
        '
        Me.Text_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Name.Location = New System.Drawing.Point(240, 34)
        Me.Text_Name.Name = "Text_Name"
        Me.Text_Name.Size = New System.Drawing.Size(227, 20)
        Me.Text_Name.TabIndex = 0
        '
        'Text_UWert
        '
        Me.Text_UWert.DecimalPlaces = 2
        Me.Text_UWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert.Location = New System.Drawing.Point(240, 60)
        Me.Text_UWert.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_UWert.Name = "Text_UWert"
        Me.Text_UWert.Size = New System.Drawing.Size(88, 20)
        Me.Text_UWert.TabIndex = 1
        Me.Text_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_UWert.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label_Name
        '
        Me.Label_Name.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Name.Location = New System.Drawing.Point(23, 35)
        Me.Label_Name.Name = "Label_Name"
        Me.Label_Name.Size = New System.Drawing.Size(211, 16)
        Me.Label_Name.TabIndex = 101
        Me.Label_Name.Text = "Name"
        Me.Label_Name.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label20.Location = New System.Drawing.Point(26, 59)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 20)
        Me.Label20.TabIndex = 141
        Me.Label20.Text = "y"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_UWert_Abstandshalter
        '
        Me.Label_UWert_Abstandshalter.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert_Abstandshalter.Location = New System.Drawing.Point(38, 64)
        Me.Label_UWert_Abstandshalter.Name = "Label_UWert_Abstandshalter"
        Me.Label_UWert_Abstandshalter.Size = New System.Drawing.Size(187, 16)
        Me.Label_UWert_Abstandshalter.TabIndex = 140
        Me.Label_UWert_Abstandshalter.Text = "-Wert Übergang"
        Me.Label_UWert_Abstandshalter.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Form_Allgemeines_Abstandshalter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(827, 413)
        Me.Controls.Add(Me.Button_DIN)
        Me.Controls.Add(Me.Button_Standard)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Group_Abstandshalter_Detail)
        Me.Controls.Add(Me.Group_Abstandshalter_Uebersicht)
        Me.Name = "Form_Allgemeines_Abstandshalter"
        Me.Text = "Form_Allgemeines_Abstandshalter"
        CType(Me.Group_Abstandshalter_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Abstandshalter_Uebersicht.ResumeLayout(False)
        CType(Me.Group_Abstandshalter_Detail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Abstandshalter_Detail.ResumeLayout(False)
        Me.Group_Abstandshalter_Detail.PerformLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_Abstandshalter_Uebersicht As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Abstandshalter As System.Windows.Forms.ListView
    Friend WithEvents Button_DIN As System.Windows.Forms.Button
    Friend WithEvents Button_Standard As System.Windows.Forms.Button
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Group_Abstandshalter_Detail As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Name As System.Windows.Forms.TextBox
    Friend WithEvents Text_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Name As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label_UWert_Abstandshalter As System.Windows.Forms.Label
End Class
