<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Energieberatung_Optimieren_Drehen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Group_Bauteile_drehen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Picture_minus_135 = New System.Windows.Forms.PictureBox()
        Me.Picture_minus_90 = New System.Windows.Forms.PictureBox()
        Me.Picture_minus_45 = New System.Windows.Forms.PictureBox()
        Me.Picture_plus_135 = New System.Windows.Forms.PictureBox()
        Me.Picture_plus_90 = New System.Windows.Forms.PictureBox()
        Me.Picture_plus_45 = New System.Windows.Forms.PictureBox()
        Me.Picture_180 = New System.Windows.Forms.PictureBox()
        Me.Auswahl_Drehung = New System.Windows.Forms.ComboBox()
        Me.Picture_0 = New System.Windows.Forms.PictureBox()
        Me.Button_drehen = New System.Windows.Forms.Button()
        Me.Group_Bauteile_Uebersicht = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_Bauteile = New System.Windows.Forms.ListView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Group_Bauteile_drehen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bauteile_drehen.SuspendLayout()
        CType(Me.Picture_minus_135, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_minus_90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_minus_45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_plus_135, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_plus_90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_plus_45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_180, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Bauteile_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bauteile_Uebersicht.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(747, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 16
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Group_Bauteile_drehen
        '
        Me.Group_Bauteile_drehen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Picture_minus_135)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Picture_minus_90)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Picture_minus_45)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Picture_plus_135)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Picture_plus_90)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Picture_plus_45)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Picture_180)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Auswahl_Drehung)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Picture_0)
        Me.Group_Bauteile_drehen.Controls.Add(Me.Button_drehen)
        Me.Group_Bauteile_drehen.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Bauteile_drehen.Location = New System.Drawing.Point(573, 49)
        Me.Group_Bauteile_drehen.Name = "Group_Bauteile_drehen"
        Me.Group_Bauteile_drehen.Size = New System.Drawing.Size(284, 360)
        Me.Group_Bauteile_drehen.TabIndex = 14
        Me.Group_Bauteile_drehen.Text = "Bauteile drehen"
        Me.Group_Bauteile_drehen.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Picture_minus_135
        '
        Me.Picture_minus_135.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_minus_135.Image = My.Resources.Resources.Pfeil_SW
        Me.Picture_minus_135.Location = New System.Drawing.Point(17, 98)
        Me.Picture_minus_135.Name = "Picture_minus_135"
        Me.Picture_minus_135.Size = New System.Drawing.Size(250, 250)
        Me.Picture_minus_135.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_minus_135.TabIndex = 113
        Me.Picture_minus_135.TabStop = False
        '
        'Picture_minus_90
        '
        Me.Picture_minus_90.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_minus_90.Image = My.Resources.Resources.Pfeil_W
        Me.Picture_minus_90.Location = New System.Drawing.Point(17, 98)
        Me.Picture_minus_90.Name = "Picture_minus_90"
        Me.Picture_minus_90.Size = New System.Drawing.Size(250, 250)
        Me.Picture_minus_90.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_minus_90.TabIndex = 112
        Me.Picture_minus_90.TabStop = False
        '
        'Picture_minus_45
        '
        Me.Picture_minus_45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_minus_45.Image = My.Resources.Resources.Pfeil_NW
        Me.Picture_minus_45.Location = New System.Drawing.Point(17, 98)
        Me.Picture_minus_45.Name = "Picture_minus_45"
        Me.Picture_minus_45.Size = New System.Drawing.Size(250, 250)
        Me.Picture_minus_45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_minus_45.TabIndex = 111
        Me.Picture_minus_45.TabStop = False
        '
        'Picture_plus_135
        '
        Me.Picture_plus_135.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_plus_135.Image = My.Resources.Resources.Pfeil_SO
        Me.Picture_plus_135.Location = New System.Drawing.Point(17, 98)
        Me.Picture_plus_135.Name = "Picture_plus_135"
        Me.Picture_plus_135.Size = New System.Drawing.Size(250, 250)
        Me.Picture_plus_135.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_plus_135.TabIndex = 110
        Me.Picture_plus_135.TabStop = False
        '
        'Picture_plus_90
        '
        Me.Picture_plus_90.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_plus_90.Image = My.Resources.Resources.Pfeil_O
        Me.Picture_plus_90.Location = New System.Drawing.Point(17, 98)
        Me.Picture_plus_90.Name = "Picture_plus_90"
        Me.Picture_plus_90.Size = New System.Drawing.Size(250, 250)
        Me.Picture_plus_90.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_plus_90.TabIndex = 109
        Me.Picture_plus_90.TabStop = False
        '
        'Picture_plus_45
        '
        Me.Picture_plus_45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_plus_45.Image = My.Resources.Resources.Pfeil_NO
        Me.Picture_plus_45.Location = New System.Drawing.Point(17, 98)
        Me.Picture_plus_45.Name = "Picture_plus_45"
        Me.Picture_plus_45.Size = New System.Drawing.Size(250, 250)
        Me.Picture_plus_45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_plus_45.TabIndex = 108
        Me.Picture_plus_45.TabStop = False
        '
        'Picture_180
        '
        Me.Picture_180.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_180.Image = My.Resources.Resources.Pfeil_S
        Me.Picture_180.Location = New System.Drawing.Point(17, 98)
        Me.Picture_180.Name = "Picture_180"
        Me.Picture_180.Size = New System.Drawing.Size(250, 250)
        Me.Picture_180.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_180.TabIndex = 107
        Me.Picture_180.TabStop = False
        '
        'Auswahl_Drehung
        '
        Me.Auswahl_Drehung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Drehung.FormattingEnabled = True
        Me.Auswahl_Drehung.Location = New System.Drawing.Point(17, 71)
        Me.Auswahl_Drehung.Name = "Auswahl_Drehung"
        Me.Auswahl_Drehung.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Drehung.TabIndex = 106
        '
        'Picture_0
        '
        Me.Picture_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_0.Image = My.Resources.Resources.Pfeil_N
        Me.Picture_0.Location = New System.Drawing.Point(17, 98)
        Me.Picture_0.Name = "Picture_0"
        Me.Picture_0.Size = New System.Drawing.Size(250, 250)
        Me.Picture_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_0.TabIndex = 105
        Me.Picture_0.TabStop = False
        '
        'Button_drehen
        '
        Me.Button_drehen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_drehen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_drehen.Location = New System.Drawing.Point(17, 34)
        Me.Button_drehen.Name = "Button_drehen"
        Me.Button_drehen.Size = New System.Drawing.Size(250, 31)
        Me.Button_drehen.TabIndex = 12
        Me.Button_drehen.Text = "Gebäude drehen"
        Me.Button_drehen.UseVisualStyleBackColor = True
        '
        'Group_Bauteile_Uebersicht
        '
        Me.Group_Bauteile_Uebersicht.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Bauteile_Uebersicht.Controls.Add(Me.ListView_Bauteile)
        Me.Group_Bauteile_Uebersicht.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Bauteile_Uebersicht.Location = New System.Drawing.Point(12, 49)
        Me.Group_Bauteile_Uebersicht.Name = "Group_Bauteile_Uebersicht"
        Me.Group_Bauteile_Uebersicht.Size = New System.Drawing.Size(555, 360)
        Me.Group_Bauteile_Uebersicht.TabIndex = 13
        Me.Group_Bauteile_Uebersicht.Text = "Übersicht Bauteile"
        Me.Group_Bauteile_Uebersicht.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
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
        Me.ListView_Bauteile.Size = New System.Drawing.Size(543, 330)
        Me.ListView_Bauteile.TabIndex = 0
        Me.ListView_Bauteile.UseCompatibleStateImageBehavior = False
        Me.ListView_Bauteile.View = System.Windows.Forms.View.Details
        '
        'Timer1
        '
        '
        'Form_Energieberatung_Optimieren_Drehen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(869, 432)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Group_Bauteile_drehen)
        Me.Controls.Add(Me.Group_Bauteile_Uebersicht)
        Me.Name = "Form_Energieberatung_Optimieren_Drehen"
        Me.Text = "Form_Energieberatung_Optimieren_Drehen"
        CType(Me.Group_Bauteile_drehen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bauteile_drehen.ResumeLayout(False)
        CType(Me.Picture_minus_135, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_minus_90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_minus_45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_plus_135, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_plus_90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_plus_45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_180, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Bauteile_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bauteile_Uebersicht.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Group_Bauteile_drehen As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Drehung As System.Windows.Forms.ComboBox
    Friend WithEvents Picture_0 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_drehen As System.Windows.Forms.Button
    Friend WithEvents Group_Bauteile_Uebersicht As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Bauteile As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Picture_plus_135 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_plus_90 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_plus_45 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_180 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_minus_135 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_minus_90 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_minus_45 As System.Windows.Forms.PictureBox
End Class
