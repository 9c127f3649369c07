<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_Klima_Detailwerte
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
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.Group_Detailwerte_Klima = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Kaltwasserverteilkreis_Laenge = New System.Windows.Forms.Label
        Me.Check_Kaltwasserverteilkreis_Laenge = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label_Verteilung = New System.Windows.Forms.Label
        Me.Text_Kaltwasserverteilkreis_Laenge = New System.Windows.Forms.NumericUpDown
        Me.Label_Kaltwasserverteilkreis = New System.Windows.Forms.Label
        CType(Me.Group_Detailwerte_Klima, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Detailwerte_Klima.SuspendLayout()
        CType(Me.Text_Kaltwasserverteilkreis_Laenge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(448, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(332, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Group_Detailwerte_Klima
        '
        Me.Group_Detailwerte_Klima.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Detailwerte_Klima.Controls.Add(Me.Label_Kaltwasserverteilkreis_Laenge)
        Me.Group_Detailwerte_Klima.Controls.Add(Me.Check_Kaltwasserverteilkreis_Laenge)
        Me.Group_Detailwerte_Klima.Controls.Add(Me.Label4)
        Me.Group_Detailwerte_Klima.Controls.Add(Me.Label_Verteilung)
        Me.Group_Detailwerte_Klima.Controls.Add(Me.Text_Kaltwasserverteilkreis_Laenge)
        Me.Group_Detailwerte_Klima.Controls.Add(Me.Label_Kaltwasserverteilkreis)
        Me.Group_Detailwerte_Klima.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Group_Detailwerte_Klima.Location = New System.Drawing.Point(12, 49)
        Me.Group_Detailwerte_Klima.Name = "Group_Detailwerte_Klima"
        Me.Group_Detailwerte_Klima.Size = New System.Drawing.Size(546, 133)
        Me.Group_Detailwerte_Klima.TabIndex = 0
        Me.Group_Detailwerte_Klima.Text = "Detailwerte Klima"
        Me.Group_Detailwerte_Klima.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_Kaltwasserverteilkreis_Laenge
        '
        Me.Label_Kaltwasserverteilkreis_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Label_Kaltwasserverteilkreis_Laenge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Kaltwasserverteilkreis_Laenge.Location = New System.Drawing.Point(23, 85)
        Me.Label_Kaltwasserverteilkreis_Laenge.Name = "Label_Kaltwasserverteilkreis_Laenge"
        Me.Label_Kaltwasserverteilkreis_Laenge.Size = New System.Drawing.Size(137, 16)
        Me.Label_Kaltwasserverteilkreis_Laenge.TabIndex = 123
        Me.Label_Kaltwasserverteilkreis_Laenge.Text = "Länge"
        Me.Label_Kaltwasserverteilkreis_Laenge.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Kaltwasserverteilkreis_Laenge
        '
        Me.Check_Kaltwasserverteilkreis_Laenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Kaltwasserverteilkreis_Laenge.AutoSize = True
        Me.Check_Kaltwasserverteilkreis_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Check_Kaltwasserverteilkreis_Laenge.Location = New System.Drawing.Point(414, 86)
        Me.Check_Kaltwasserverteilkreis_Laenge.Name = "Check_Kaltwasserverteilkreis_Laenge"
        Me.Check_Kaltwasserverteilkreis_Laenge.Size = New System.Drawing.Size(77, 17)
        Me.Check_Kaltwasserverteilkreis_Laenge.TabIndex = 1
        Me.Check_Kaltwasserverteilkreis_Laenge.Text = "Anwenden"
        Me.Check_Kaltwasserverteilkreis_Laenge.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Kaltwasserverteilkreis_Laenge.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(258, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "[m]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Verteilung
        '
        Me.Label_Verteilung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Verteilung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Verteilung.Location = New System.Drawing.Point(23, 35)
        Me.Label_Verteilung.Name = "Label_Verteilung"
        Me.Label_Verteilung.Size = New System.Drawing.Size(211, 16)
        Me.Label_Verteilung.TabIndex = 118
        Me.Label_Verteilung.Text = "Verteilung"
        Me.Label_Verteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Kaltwasserverteilkreis_Laenge
        '
        Me.Text_Kaltwasserverteilkreis_Laenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Kaltwasserverteilkreis_Laenge.DecimalPlaces = 1
        Me.Text_Kaltwasserverteilkreis_Laenge.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Kaltwasserverteilkreis_Laenge.Location = New System.Drawing.Point(320, 84)
        Me.Text_Kaltwasserverteilkreis_Laenge.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Kaltwasserverteilkreis_Laenge.Name = "Text_Kaltwasserverteilkreis_Laenge"
        Me.Text_Kaltwasserverteilkreis_Laenge.Size = New System.Drawing.Size(88, 20)
        Me.Text_Kaltwasserverteilkreis_Laenge.TabIndex = 0
        Me.Text_Kaltwasserverteilkreis_Laenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Kaltwasserverteilkreis_Laenge.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Kaltwasserverteilkreis
        '
        Me.Label_Kaltwasserverteilkreis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Kaltwasserverteilkreis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Kaltwasserverteilkreis.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Kaltwasserverteilkreis.Location = New System.Drawing.Point(23, 61)
        Me.Label_Kaltwasserverteilkreis.Name = "Label_Kaltwasserverteilkreis"
        Me.Label_Kaltwasserverteilkreis.Size = New System.Drawing.Size(137, 16)
        Me.Label_Kaltwasserverteilkreis.TabIndex = 110
        Me.Label_Kaltwasserverteilkreis.Text = "Kaltwasserverteilkreise"
        Me.Label_Kaltwasserverteilkreis.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Form_Anlage_Klima_Detailwerte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(570, 194)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Group_Detailwerte_Klima)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Anlage_Klima_Detailwerte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detailwerte Klima"
        CType(Me.Group_Detailwerte_Klima, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Detailwerte_Klima.ResumeLayout(False)
        Me.Group_Detailwerte_Klima.PerformLayout()
        CType(Me.Text_Kaltwasserverteilkreis_Laenge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Group_Detailwerte_Klima As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Kaltwasserverteilkreis_Laenge As System.Windows.Forms.Label
    Friend WithEvents Check_Kaltwasserverteilkreis_Laenge As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Verteilung As System.Windows.Forms.Label
    Friend WithEvents Text_Kaltwasserverteilkreis_Laenge As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Kaltwasserverteilkreis As System.Windows.Forms.Label
End Class
