<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Energieberatung_Optimieren_Spiegeln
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
        Me.Group_Bauteile_Spiegeln = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Picture_NO_SW = New System.Windows.Forms.PictureBox()
        Me.Picture_NW_SO = New System.Windows.Forms.PictureBox()
        Me.Picture_W_O = New System.Windows.Forms.PictureBox()
        Me.Auswahl_Spiegelachse = New System.Windows.Forms.ComboBox()
        Me.Picture_N_S = New System.Windows.Forms.PictureBox()
        Me.Button_spiegeln = New System.Windows.Forms.Button()
        Me.Group_Bauteile_Uebersicht = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_Bauteile = New System.Windows.Forms.ListView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Group_Bauteile_Spiegeln, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bauteile_Spiegeln.SuspendLayout()
        CType(Me.Picture_NO_SW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_NW_SO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_W_O, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_N_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Bauteile_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bauteile_Uebersicht.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(731, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 12
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Group_Bauteile_Spiegeln
        '
        Me.Group_Bauteile_Spiegeln.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Bauteile_Spiegeln.Controls.Add(Me.Picture_NO_SW)
        Me.Group_Bauteile_Spiegeln.Controls.Add(Me.Picture_NW_SO)
        Me.Group_Bauteile_Spiegeln.Controls.Add(Me.Picture_W_O)
        Me.Group_Bauteile_Spiegeln.Controls.Add(Me.Auswahl_Spiegelachse)
        Me.Group_Bauteile_Spiegeln.Controls.Add(Me.Picture_N_S)
        Me.Group_Bauteile_Spiegeln.Controls.Add(Me.Button_spiegeln)
        Me.Group_Bauteile_Spiegeln.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Bauteile_Spiegeln.Location = New System.Drawing.Point(557, 49)
        Me.Group_Bauteile_Spiegeln.Name = "Group_Bauteile_Spiegeln"
        Me.Group_Bauteile_Spiegeln.Size = New System.Drawing.Size(284, 360)
        Me.Group_Bauteile_Spiegeln.TabIndex = 10
        Me.Group_Bauteile_Spiegeln.Text = "Bauteile spiegeln"
        Me.Group_Bauteile_Spiegeln.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Picture_NO_SW
        '
        Me.Picture_NO_SW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_NO_SW.Image = My.Resources.Resources.Pfeil_Spiegeln_NO_SW
        Me.Picture_NO_SW.Location = New System.Drawing.Point(17, 98)
        Me.Picture_NO_SW.Name = "Picture_NO_SW"
        Me.Picture_NO_SW.Size = New System.Drawing.Size(250, 250)
        Me.Picture_NO_SW.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_NO_SW.TabIndex = 109
        Me.Picture_NO_SW.TabStop = False
        '
        'Picture_NW_SO
        '
        Me.Picture_NW_SO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_NW_SO.Image = My.Resources.Resources.Pfeil_Spiegeln_NW_SO
        Me.Picture_NW_SO.Location = New System.Drawing.Point(17, 98)
        Me.Picture_NW_SO.Name = "Picture_NW_SO"
        Me.Picture_NW_SO.Size = New System.Drawing.Size(250, 250)
        Me.Picture_NW_SO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_NW_SO.TabIndex = 108
        Me.Picture_NW_SO.TabStop = False
        '
        'Picture_W_O
        '
        Me.Picture_W_O.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_W_O.Image = My.Resources.Resources.Pfeil_Spiegeln_W_O
        Me.Picture_W_O.Location = New System.Drawing.Point(17, 98)
        Me.Picture_W_O.Name = "Picture_W_O"
        Me.Picture_W_O.Size = New System.Drawing.Size(250, 250)
        Me.Picture_W_O.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_W_O.TabIndex = 107
        Me.Picture_W_O.TabStop = False
        '
        'Auswahl_Spiegelachse
        '
        Me.Auswahl_Spiegelachse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Spiegelachse.FormattingEnabled = True
        Me.Auswahl_Spiegelachse.Location = New System.Drawing.Point(17, 71)
        Me.Auswahl_Spiegelachse.Name = "Auswahl_Spiegelachse"
        Me.Auswahl_Spiegelachse.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Spiegelachse.TabIndex = 106
        '
        'Picture_N_S
        '
        Me.Picture_N_S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_N_S.Image = My.Resources.Resources.Pfeil_Spiegeln_N_S
        Me.Picture_N_S.Location = New System.Drawing.Point(17, 98)
        Me.Picture_N_S.Name = "Picture_N_S"
        Me.Picture_N_S.Size = New System.Drawing.Size(250, 250)
        Me.Picture_N_S.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_N_S.TabIndex = 105
        Me.Picture_N_S.TabStop = False
        '
        'Button_spiegeln
        '
        Me.Button_spiegeln.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_spiegeln.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_spiegeln.Location = New System.Drawing.Point(17, 34)
        Me.Button_spiegeln.Name = "Button_spiegeln"
        Me.Button_spiegeln.Size = New System.Drawing.Size(250, 31)
        Me.Button_spiegeln.TabIndex = 12
        Me.Button_spiegeln.Text = "Gebäude spiegeln"
        Me.Button_spiegeln.UseVisualStyleBackColor = True
        '
        'Group_Bauteile_Uebersicht
        '
        Me.Group_Bauteile_Uebersicht.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Bauteile_Uebersicht.Controls.Add(Me.ListView_Bauteile)
        Me.Group_Bauteile_Uebersicht.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Bauteile_Uebersicht.Location = New System.Drawing.Point(12, 49)
        Me.Group_Bauteile_Uebersicht.Name = "Group_Bauteile_Uebersicht"
        Me.Group_Bauteile_Uebersicht.Size = New System.Drawing.Size(539, 360)
        Me.Group_Bauteile_Uebersicht.TabIndex = 9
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
        Me.ListView_Bauteile.Size = New System.Drawing.Size(527, 330)
        Me.ListView_Bauteile.TabIndex = 0
        Me.ListView_Bauteile.UseCompatibleStateImageBehavior = False
        Me.ListView_Bauteile.View = System.Windows.Forms.View.Details
        '
        'Timer1
        '
        '
        'Form_Energieberatung_Optimieren_Spiegeln
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(853, 434)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Group_Bauteile_Spiegeln)
        Me.Controls.Add(Me.Group_Bauteile_Uebersicht)
        Me.Name = "Form_Energieberatung_Optimieren_Spiegeln"
        Me.Text = "Form_Energieberatung_Optimieren_Spiegeln"
        CType(Me.Group_Bauteile_Spiegeln, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bauteile_Spiegeln.ResumeLayout(False)
        CType(Me.Picture_NO_SW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_NW_SO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_W_O, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_N_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Bauteile_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bauteile_Uebersicht.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Group_Bauteile_Spiegeln As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Group_Bauteile_Uebersicht As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Bauteile As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button_spiegeln As System.Windows.Forms.Button
    Friend WithEvents Picture_N_S As System.Windows.Forms.PictureBox
    Friend WithEvents Auswahl_Spiegelachse As System.Windows.Forms.ComboBox
    Friend WithEvents Picture_W_O As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_NO_SW As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_NW_SO As System.Windows.Forms.PictureBox
End Class
