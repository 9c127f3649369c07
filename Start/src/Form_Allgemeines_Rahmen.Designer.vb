<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Rahmen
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
        Me.Group_Rahmen_Uebersicht = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_Rahmen_Faktor = New System.Windows.Forms.ListView()
        Me.Button_DIN = New System.Windows.Forms.Button()
        Me.Button_Standard = New System.Windows.Forms.Button()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Group_Rahmen_Detail = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Name = New System.Windows.Forms.TextBox()
        Me.Text_UWert = New System.Windows.Forms.NumericUpDown()
        Me.Label_UWert = New System.Windows.Forms.Label()
        Me.Label_Name = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Group_Rahmen_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Rahmen_Uebersicht.SuspendLayout()
        CType(Me.Group_Rahmen_Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Rahmen_Detail.SuspendLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Group_Rahmen_Uebersicht
        '
        Me.Group_Rahmen_Uebersicht.Controls.Add(Me.ListView_Rahmen_Faktor)
        Me.Group_Rahmen_Uebersicht.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Rahmen_Uebersicht.Location = New System.Drawing.Point(12, 49)
        Me.Group_Rahmen_Uebersicht.Name = "Group_Rahmen_Uebersicht"
        Me.Group_Rahmen_Uebersicht.Size = New System.Drawing.Size(316, 378)
        Me.Group_Rahmen_Uebersicht.TabIndex = 1
        Me.Group_Rahmen_Uebersicht.Text = "Übersicht Rahmen"
        Me.Group_Rahmen_Uebersicht.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ListView_Rahmen_Faktor
        '
        Me.ListView_Rahmen_Faktor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView_Rahmen_Faktor.FullRowSelect = True
        Me.ListView_Rahmen_Faktor.HideSelection = False
        Me.ListView_Rahmen_Faktor.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Rahmen_Faktor.MultiSelect = False
        Me.ListView_Rahmen_Faktor.Name = "ListView_Rahmen_Faktor"
        Me.ListView_Rahmen_Faktor.Size = New System.Drawing.Size(304, 348)
        Me.ListView_Rahmen_Faktor.TabIndex = 0
        Me.ListView_Rahmen_Faktor.UseCompatibleStateImageBehavior = False
        Me.ListView_Rahmen_Faktor.View = System.Windows.Forms.View.Details
        '
        'Button_DIN
        '
        Me.Button_DIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_DIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_DIN.Location = New System.Drawing.Point(488, 12)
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
        Me.Button_Standard.Location = New System.Drawing.Point(348, 12)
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
        Me.Button_OK.Location = New System.Drawing.Point(720, 12)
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
        Me.Button_Abbrechen.Location = New System.Drawing.Point(604, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 7
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Group_Rahmen_Detail
        '
        Me.Group_Rahmen_Detail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Rahmen_Detail.Controls.Add(Me.Text_Name)
        Me.Group_Rahmen_Detail.Controls.Add(Me.Text_UWert)
        Me.Group_Rahmen_Detail.Controls.Add(Me.Label_UWert)
        Me.Group_Rahmen_Detail.Controls.Add(Me.Label_Name)
        Me.Group_Rahmen_Detail.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Rahmen_Detail.Location = New System.Drawing.Point(334, 49)
        Me.Group_Rahmen_Detail.Name = "Group_Rahmen_Detail"
        Me.Group_Rahmen_Detail.Size = New System.Drawing.Size(496, 378)
        Me.Group_Rahmen_Detail.TabIndex = 6
        Me.Group_Rahmen_Detail.Text = "Rahmen Details"
        Me.Group_Rahmen_Detail.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_Name
        '
        Me.Text_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Name.Location = New System.Drawing.Point(240, 34)
        Me.Text_Name.Name = "Text_Name"
        Me.Text_Name.Size = New System.Drawing.Size(242, 20)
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
        'Label_UWert
        '
        Me.Label_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_UWert.Location = New System.Drawing.Point(23, 61)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(211, 16)
        Me.Label_UWert.TabIndex = 103
        Me.Label_UWert.Text = "U-Wert"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Timer1
        '
        '
        'Form_Allgemeines_Rahmen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(842, 462)
        Me.Controls.Add(Me.Button_DIN)
        Me.Controls.Add(Me.Button_Standard)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Group_Rahmen_Detail)
        Me.Controls.Add(Me.Group_Rahmen_Uebersicht)
        Me.Name = "Form_Allgemeines_Rahmen"
        Me.Text = "Form_Allgemeines_Rahmen"
        CType(Me.Group_Rahmen_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Rahmen_Uebersicht.ResumeLayout(False)
        CType(Me.Group_Rahmen_Detail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Rahmen_Detail.ResumeLayout(False)
        Me.Group_Rahmen_Detail.PerformLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_Rahmen_Uebersicht As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Rahmen_Faktor As System.Windows.Forms.ListView
    Friend WithEvents Button_DIN As System.Windows.Forms.Button
    Friend WithEvents Button_Standard As System.Windows.Forms.Button
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Group_Rahmen_Detail As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Name As System.Windows.Forms.TextBox
    Friend WithEvents Text_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_UWert As System.Windows.Forms.Label
    Friend WithEvents Label_Name As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
