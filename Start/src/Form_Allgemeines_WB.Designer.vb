<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_WB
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
        Me.Group_Energieausweis = New Infragistics.Win.Misc.UltraGroupBox
        Me.Berechnung_nach_18599 = New Infragistics.Win.Misc.UltraButton
        Me.Berechnung_nach_4108 = New Infragistics.Win.Misc.UltraButton
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        CType(Me.Group_Energieausweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Energieausweis.SuspendLayout()
        Me.SuspendLayout()
        '
        'Group_Energieausweis
        '
        Me.Group_Energieausweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Energieausweis.Controls.Add(Me.Berechnung_nach_18599)
        Me.Group_Energieausweis.Controls.Add(Me.Berechnung_nach_4108)
        Me.Group_Energieausweis.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Energieausweis.Location = New System.Drawing.Point(12, 12)
        Me.Group_Energieausweis.Name = "Group_Energieausweis"
        Me.Group_Energieausweis.Size = New System.Drawing.Size(589, 190)
        Me.Group_Energieausweis.TabIndex = 1
        Me.Group_Energieausweis.Text = "Berechnungsverfahren"
        Me.Group_Energieausweis.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Berechnung_nach_18599
        '
        Me.Berechnung_nach_18599.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Berechnung_nach_18599.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.Berechnung_nach_18599.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Berechnung_nach_18599.Location = New System.Drawing.Point(6, 105)
        Me.Berechnung_nach_18599.Name = "Berechnung_nach_18599"
        Me.Berechnung_nach_18599.Size = New System.Drawing.Size(577, 75)
        Me.Berechnung_nach_18599.TabIndex = 1
        Me.Berechnung_nach_18599.Text = "Berechnung nach DIN V 18599"
        '
        'Berechnung_nach_4108
        '
        Me.Berechnung_nach_4108.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Berechnung_nach_4108.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.Berechnung_nach_4108.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Berechnung_nach_4108.Location = New System.Drawing.Point(6, 24)
        Me.Berechnung_nach_4108.Name = "Berechnung_nach_4108"
        Me.Berechnung_nach_4108.Size = New System.Drawing.Size(577, 75)
        Me.Berechnung_nach_4108.TabIndex = 0
        Me.Berechnung_nach_4108.Text = "Berechnung nach DIN V 4108 / DIN V 4701-10"
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(491, 208)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 0
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Form_Allgemeines_WB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(613, 466)
        Me.Controls.Add(Me.Group_Energieausweis)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_Allgemeines_WB"
        Me.Text = "Form_Allgemeines_WB"
        CType(Me.Group_Energieausweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Energieausweis.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_Energieausweis As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Berechnung_nach_4108 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Berechnung_nach_18599 As Infragistics.Win.Misc.UltraButton
End Class
