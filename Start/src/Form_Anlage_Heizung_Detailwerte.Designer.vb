<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_Heizung_Detailwerte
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
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Group_Detailwerte_Heizung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Uebergabe_nicht_vorhanden = New System.Windows.Forms.Label()
        Me.Check_Uebergabe_nicht_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Uebergabe = New System.Windows.Forms.Label()
        Me.Check_Anbindeleitung_Waermedurchgangszahl = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text_Anbindeleitung_Waermedurchgangszahl = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anbindeleitung_Waermedurchgangszahl = New System.Windows.Forms.Label()
        Me.Label_Anbindeleitung_Laenge = New System.Windows.Forms.Label()
        Me.Check_Strangleitung_Waermedurchgangszahl = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text_Strangleitung_Waermedurchgangszahl = New System.Windows.Forms.NumericUpDown()
        Me.Label_Strangleitung_Waermedurchgangszahl = New System.Windows.Forms.Label()
        Me.Label_Strangleitung_Laenge = New System.Windows.Forms.Label()
        Me.Label_Steigleitung_Laenge = New System.Windows.Forms.Label()
        Me.Check_Steigleitung_Waermedurchgangszahl = New System.Windows.Forms.CheckBox()
        Me.Check_Anbindeleitung_Laenge = New System.Windows.Forms.CheckBox()
        Me.Check_Strangleitung_Laenge = New System.Windows.Forms.CheckBox()
        Me.Check_Steigleitung_Laenge = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Verteilung = New System.Windows.Forms.Label()
        Me.Text_Steigleitung_Waermedurchgangszahl = New System.Windows.Forms.NumericUpDown()
        Me.Label_Steigleitung_Waermedurchgangszahl = New System.Windows.Forms.Label()
        Me.Text_Anbindeleitung_Laenge = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anbindeleitung = New System.Windows.Forms.Label()
        Me.Text_Strangleitung_Laenge = New System.Windows.Forms.NumericUpDown()
        Me.Label_Strangleitung = New System.Windows.Forms.Label()
        Me.Text_Steigleitung_Laenge = New System.Windows.Forms.NumericUpDown()
        Me.Label_Steigleitung = New System.Windows.Forms.Label()
        CType(Me.Group_Detailwerte_Heizung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Detailwerte_Heizung.SuspendLayout()
        CType(Me.Text_Anbindeleitung_Waermedurchgangszahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strangleitung_Waermedurchgangszahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Steigleitung_Waermedurchgangszahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anbindeleitung_Laenge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strangleitung_Laenge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Steigleitung_Laenge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(442, 12)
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
        Me.Button_Abbrechen.Location = New System.Drawing.Point(326, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Group_Detailwerte_Heizung
        '
        Me.Group_Detailwerte_Heizung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Uebergabe_nicht_vorhanden)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Check_Uebergabe_nicht_vorhanden)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Uebergabe)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Check_Anbindeleitung_Waermedurchgangszahl)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label8)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Text_Anbindeleitung_Waermedurchgangszahl)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Anbindeleitung_Waermedurchgangszahl)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Anbindeleitung_Laenge)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Check_Strangleitung_Waermedurchgangszahl)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label5)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Text_Strangleitung_Waermedurchgangszahl)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Strangleitung_Waermedurchgangszahl)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Strangleitung_Laenge)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Steigleitung_Laenge)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Check_Steigleitung_Waermedurchgangszahl)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Check_Anbindeleitung_Laenge)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Check_Strangleitung_Laenge)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Check_Steigleitung_Laenge)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label1)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label2)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label3)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label4)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Verteilung)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Text_Steigleitung_Waermedurchgangszahl)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Steigleitung_Waermedurchgangszahl)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Text_Anbindeleitung_Laenge)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Anbindeleitung)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Text_Strangleitung_Laenge)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Strangleitung)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Text_Steigleitung_Laenge)
        Me.Group_Detailwerte_Heizung.Controls.Add(Me.Label_Steigleitung)
        Me.Group_Detailwerte_Heizung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Detailwerte_Heizung.Location = New System.Drawing.Point(12, 49)
        Me.Group_Detailwerte_Heizung.Name = "Group_Detailwerte_Heizung"
        Me.Group_Detailwerte_Heizung.Size = New System.Drawing.Size(540, 355)
        Me.Group_Detailwerte_Heizung.TabIndex = 0
        Me.Group_Detailwerte_Heizung.Text = "Detailwerte Heizung"
        Me.Group_Detailwerte_Heizung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_Uebergabe_nicht_vorhanden
        '
        Me.Label_Uebergabe_nicht_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uebergabe_nicht_vorhanden.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Uebergabe_nicht_vorhanden.Location = New System.Drawing.Point(23, 61)
        Me.Label_Uebergabe_nicht_vorhanden.Name = "Label_Uebergabe_nicht_vorhanden"
        Me.Label_Uebergabe_nicht_vorhanden.Size = New System.Drawing.Size(377, 16)
        Me.Label_Uebergabe_nicht_vorhanden.TabIndex = 137
        Me.Label_Uebergabe_nicht_vorhanden.Text = "Keine Übergabe, da sich in der Zone der Erzeuger befindet."
        Me.Label_Uebergabe_nicht_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Uebergabe_nicht_vorhanden
        '
        Me.Check_Uebergabe_nicht_vorhanden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Uebergabe_nicht_vorhanden.AutoSize = True
        Me.Check_Uebergabe_nicht_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Uebergabe_nicht_vorhanden.Location = New System.Drawing.Point(408, 62)
        Me.Check_Uebergabe_nicht_vorhanden.Name = "Check_Uebergabe_nicht_vorhanden"
        Me.Check_Uebergabe_nicht_vorhanden.Size = New System.Drawing.Size(77, 17)
        Me.Check_Uebergabe_nicht_vorhanden.TabIndex = 136
        Me.Check_Uebergabe_nicht_vorhanden.Text = "Anwenden"
        Me.Check_Uebergabe_nicht_vorhanden.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Uebergabe_nicht_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Uebergabe
        '
        Me.Label_Uebergabe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uebergabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Uebergabe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Uebergabe.Location = New System.Drawing.Point(23, 35)
        Me.Label_Uebergabe.Name = "Label_Uebergabe"
        Me.Label_Uebergabe.Size = New System.Drawing.Size(211, 16)
        Me.Label_Uebergabe.TabIndex = 135
        Me.Label_Uebergabe.Text = "Übergabe"
        Me.Label_Uebergabe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Anbindeleitung_Waermedurchgangszahl
        '
        Me.Check_Anbindeleitung_Waermedurchgangszahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Anbindeleitung_Waermedurchgangszahl.AutoSize = True
        Me.Check_Anbindeleitung_Waermedurchgangszahl.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anbindeleitung_Waermedurchgangszahl.Location = New System.Drawing.Point(408, 322)
        Me.Check_Anbindeleitung_Waermedurchgangszahl.Name = "Check_Anbindeleitung_Waermedurchgangszahl"
        Me.Check_Anbindeleitung_Waermedurchgangszahl.Size = New System.Drawing.Size(77, 17)
        Me.Check_Anbindeleitung_Waermedurchgangszahl.TabIndex = 131
        Me.Check_Anbindeleitung_Waermedurchgangszahl.Text = "Anwenden"
        Me.Check_Anbindeleitung_Waermedurchgangszahl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Anbindeleitung_Waermedurchgangszahl.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(252, 320)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 133
        Me.Label8.Text = "[W/(mK)]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anbindeleitung_Waermedurchgangszahl
        '
        Me.Text_Anbindeleitung_Waermedurchgangszahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Anbindeleitung_Waermedurchgangszahl.DecimalPlaces = 3
        Me.Text_Anbindeleitung_Waermedurchgangszahl.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Anbindeleitung_Waermedurchgangszahl.Location = New System.Drawing.Point(314, 319)
        Me.Text_Anbindeleitung_Waermedurchgangszahl.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Anbindeleitung_Waermedurchgangszahl.Name = "Text_Anbindeleitung_Waermedurchgangszahl"
        Me.Text_Anbindeleitung_Waermedurchgangszahl.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anbindeleitung_Waermedurchgangszahl.TabIndex = 130
        Me.Text_Anbindeleitung_Waermedurchgangszahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anbindeleitung_Waermedurchgangszahl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Anbindeleitung_Waermedurchgangszahl
        '
        Me.Label_Anbindeleitung_Waermedurchgangszahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anbindeleitung_Waermedurchgangszahl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anbindeleitung_Waermedurchgangszahl.Location = New System.Drawing.Point(23, 320)
        Me.Label_Anbindeleitung_Waermedurchgangszahl.Name = "Label_Anbindeleitung_Waermedurchgangszahl"
        Me.Label_Anbindeleitung_Waermedurchgangszahl.Size = New System.Drawing.Size(137, 16)
        Me.Label_Anbindeleitung_Waermedurchgangszahl.TabIndex = 132
        Me.Label_Anbindeleitung_Waermedurchgangszahl.Text = "Wärmedurchgangszahl"
        Me.Label_Anbindeleitung_Waermedurchgangszahl.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anbindeleitung_Laenge
        '
        Me.Label_Anbindeleitung_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anbindeleitung_Laenge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anbindeleitung_Laenge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anbindeleitung_Laenge.Location = New System.Drawing.Point(23, 294)
        Me.Label_Anbindeleitung_Laenge.Name = "Label_Anbindeleitung_Laenge"
        Me.Label_Anbindeleitung_Laenge.Size = New System.Drawing.Size(137, 16)
        Me.Label_Anbindeleitung_Laenge.TabIndex = 129
        Me.Label_Anbindeleitung_Laenge.Text = "Länge"
        Me.Label_Anbindeleitung_Laenge.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Strangleitung_Waermedurchgangszahl
        '
        Me.Check_Strangleitung_Waermedurchgangszahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Strangleitung_Waermedurchgangszahl.AutoSize = True
        Me.Check_Strangleitung_Waermedurchgangszahl.BackColor = System.Drawing.Color.Transparent
        Me.Check_Strangleitung_Waermedurchgangszahl.Location = New System.Drawing.Point(408, 248)
        Me.Check_Strangleitung_Waermedurchgangszahl.Name = "Check_Strangleitung_Waermedurchgangszahl"
        Me.Check_Strangleitung_Waermedurchgangszahl.Size = New System.Drawing.Size(77, 17)
        Me.Check_Strangleitung_Waermedurchgangszahl.TabIndex = 126
        Me.Check_Strangleitung_Waermedurchgangszahl.Text = "Anwenden"
        Me.Check_Strangleitung_Waermedurchgangszahl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Strangleitung_Waermedurchgangszahl.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(252, 246)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 128
        Me.Label5.Text = "[W/(mK)]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Strangleitung_Waermedurchgangszahl
        '
        Me.Text_Strangleitung_Waermedurchgangszahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Strangleitung_Waermedurchgangszahl.DecimalPlaces = 3
        Me.Text_Strangleitung_Waermedurchgangszahl.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Strangleitung_Waermedurchgangszahl.Location = New System.Drawing.Point(314, 245)
        Me.Text_Strangleitung_Waermedurchgangszahl.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strangleitung_Waermedurchgangszahl.Name = "Text_Strangleitung_Waermedurchgangszahl"
        Me.Text_Strangleitung_Waermedurchgangszahl.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strangleitung_Waermedurchgangszahl.TabIndex = 125
        Me.Text_Strangleitung_Waermedurchgangszahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strangleitung_Waermedurchgangszahl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Strangleitung_Waermedurchgangszahl
        '
        Me.Label_Strangleitung_Waermedurchgangszahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Strangleitung_Waermedurchgangszahl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Strangleitung_Waermedurchgangszahl.Location = New System.Drawing.Point(23, 246)
        Me.Label_Strangleitung_Waermedurchgangszahl.Name = "Label_Strangleitung_Waermedurchgangszahl"
        Me.Label_Strangleitung_Waermedurchgangszahl.Size = New System.Drawing.Size(137, 16)
        Me.Label_Strangleitung_Waermedurchgangszahl.TabIndex = 127
        Me.Label_Strangleitung_Waermedurchgangszahl.Text = "Wärmedurchgangszahl"
        Me.Label_Strangleitung_Waermedurchgangszahl.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Strangleitung_Laenge
        '
        Me.Label_Strangleitung_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Label_Strangleitung_Laenge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Strangleitung_Laenge.Location = New System.Drawing.Point(23, 220)
        Me.Label_Strangleitung_Laenge.Name = "Label_Strangleitung_Laenge"
        Me.Label_Strangleitung_Laenge.Size = New System.Drawing.Size(137, 16)
        Me.Label_Strangleitung_Laenge.TabIndex = 124
        Me.Label_Strangleitung_Laenge.Text = "Länge"
        Me.Label_Strangleitung_Laenge.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Steigleitung_Laenge
        '
        Me.Label_Steigleitung_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Label_Steigleitung_Laenge.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Steigleitung_Laenge.Location = New System.Drawing.Point(23, 146)
        Me.Label_Steigleitung_Laenge.Name = "Label_Steigleitung_Laenge"
        Me.Label_Steigleitung_Laenge.Size = New System.Drawing.Size(137, 16)
        Me.Label_Steigleitung_Laenge.TabIndex = 123
        Me.Label_Steigleitung_Laenge.Text = "Länge"
        Me.Label_Steigleitung_Laenge.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Steigleitung_Waermedurchgangszahl
        '
        Me.Check_Steigleitung_Waermedurchgangszahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Steigleitung_Waermedurchgangszahl.AutoSize = True
        Me.Check_Steigleitung_Waermedurchgangszahl.BackColor = System.Drawing.Color.Transparent
        Me.Check_Steigleitung_Waermedurchgangszahl.Location = New System.Drawing.Point(408, 174)
        Me.Check_Steigleitung_Waermedurchgangszahl.Name = "Check_Steigleitung_Waermedurchgangszahl"
        Me.Check_Steigleitung_Waermedurchgangszahl.Size = New System.Drawing.Size(77, 17)
        Me.Check_Steigleitung_Waermedurchgangszahl.TabIndex = 7
        Me.Check_Steigleitung_Waermedurchgangszahl.Text = "Anwenden"
        Me.Check_Steigleitung_Waermedurchgangszahl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Steigleitung_Waermedurchgangszahl.UseVisualStyleBackColor = False
        '
        'Check_Anbindeleitung_Laenge
        '
        Me.Check_Anbindeleitung_Laenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Anbindeleitung_Laenge.AutoSize = True
        Me.Check_Anbindeleitung_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anbindeleitung_Laenge.Location = New System.Drawing.Point(408, 295)
        Me.Check_Anbindeleitung_Laenge.Name = "Check_Anbindeleitung_Laenge"
        Me.Check_Anbindeleitung_Laenge.Size = New System.Drawing.Size(77, 17)
        Me.Check_Anbindeleitung_Laenge.TabIndex = 5
        Me.Check_Anbindeleitung_Laenge.Text = "Anwenden"
        Me.Check_Anbindeleitung_Laenge.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Anbindeleitung_Laenge.UseVisualStyleBackColor = False
        '
        'Check_Strangleitung_Laenge
        '
        Me.Check_Strangleitung_Laenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Strangleitung_Laenge.AutoSize = True
        Me.Check_Strangleitung_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Check_Strangleitung_Laenge.Location = New System.Drawing.Point(408, 221)
        Me.Check_Strangleitung_Laenge.Name = "Check_Strangleitung_Laenge"
        Me.Check_Strangleitung_Laenge.Size = New System.Drawing.Size(77, 17)
        Me.Check_Strangleitung_Laenge.TabIndex = 3
        Me.Check_Strangleitung_Laenge.Text = "Anwenden"
        Me.Check_Strangleitung_Laenge.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Strangleitung_Laenge.UseVisualStyleBackColor = False
        '
        'Check_Steigleitung_Laenge
        '
        Me.Check_Steigleitung_Laenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Steigleitung_Laenge.AutoSize = True
        Me.Check_Steigleitung_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Check_Steigleitung_Laenge.Location = New System.Drawing.Point(408, 147)
        Me.Check_Steigleitung_Laenge.Name = "Check_Steigleitung_Laenge"
        Me.Check_Steigleitung_Laenge.Size = New System.Drawing.Size(77, 17)
        Me.Check_Steigleitung_Laenge.TabIndex = 1
        Me.Check_Steigleitung_Laenge.Text = "Anwenden"
        Me.Check_Steigleitung_Laenge.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Steigleitung_Laenge.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(252, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "[W/(mK)]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(252, 294)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "[m]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(252, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "[m]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(252, 146)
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
        Me.Label_Verteilung.Location = New System.Drawing.Point(23, 96)
        Me.Label_Verteilung.Name = "Label_Verteilung"
        Me.Label_Verteilung.Size = New System.Drawing.Size(211, 16)
        Me.Label_Verteilung.TabIndex = 118
        Me.Label_Verteilung.Text = "Verteilung"
        Me.Label_Verteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Steigleitung_Waermedurchgangszahl
        '
        Me.Text_Steigleitung_Waermedurchgangszahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Steigleitung_Waermedurchgangszahl.DecimalPlaces = 3
        Me.Text_Steigleitung_Waermedurchgangszahl.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Steigleitung_Waermedurchgangszahl.Location = New System.Drawing.Point(314, 171)
        Me.Text_Steigleitung_Waermedurchgangszahl.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Steigleitung_Waermedurchgangszahl.Name = "Text_Steigleitung_Waermedurchgangszahl"
        Me.Text_Steigleitung_Waermedurchgangszahl.Size = New System.Drawing.Size(88, 20)
        Me.Text_Steigleitung_Waermedurchgangszahl.TabIndex = 6
        Me.Text_Steigleitung_Waermedurchgangszahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Steigleitung_Waermedurchgangszahl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Steigleitung_Waermedurchgangszahl
        '
        Me.Label_Steigleitung_Waermedurchgangszahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Steigleitung_Waermedurchgangszahl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Steigleitung_Waermedurchgangszahl.Location = New System.Drawing.Point(23, 172)
        Me.Label_Steigleitung_Waermedurchgangszahl.Name = "Label_Steigleitung_Waermedurchgangszahl"
        Me.Label_Steigleitung_Waermedurchgangszahl.Size = New System.Drawing.Size(137, 16)
        Me.Label_Steigleitung_Waermedurchgangszahl.TabIndex = 116
        Me.Label_Steigleitung_Waermedurchgangszahl.Text = "Wärmedurchgangszahl"
        Me.Label_Steigleitung_Waermedurchgangszahl.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anbindeleitung_Laenge
        '
        Me.Text_Anbindeleitung_Laenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Anbindeleitung_Laenge.DecimalPlaces = 1
        Me.Text_Anbindeleitung_Laenge.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Anbindeleitung_Laenge.Location = New System.Drawing.Point(314, 293)
        Me.Text_Anbindeleitung_Laenge.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Anbindeleitung_Laenge.Name = "Text_Anbindeleitung_Laenge"
        Me.Text_Anbindeleitung_Laenge.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anbindeleitung_Laenge.TabIndex = 4
        Me.Text_Anbindeleitung_Laenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anbindeleitung_Laenge.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Anbindeleitung
        '
        Me.Label_Anbindeleitung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anbindeleitung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anbindeleitung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anbindeleitung.Location = New System.Drawing.Point(23, 270)
        Me.Label_Anbindeleitung.Name = "Label_Anbindeleitung"
        Me.Label_Anbindeleitung.Size = New System.Drawing.Size(137, 16)
        Me.Label_Anbindeleitung.TabIndex = 114
        Me.Label_Anbindeleitung.Text = "Anbindeleitung"
        Me.Label_Anbindeleitung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Strangleitung_Laenge
        '
        Me.Text_Strangleitung_Laenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Strangleitung_Laenge.DecimalPlaces = 1
        Me.Text_Strangleitung_Laenge.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strangleitung_Laenge.Location = New System.Drawing.Point(314, 219)
        Me.Text_Strangleitung_Laenge.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strangleitung_Laenge.Name = "Text_Strangleitung_Laenge"
        Me.Text_Strangleitung_Laenge.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strangleitung_Laenge.TabIndex = 2
        Me.Text_Strangleitung_Laenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strangleitung_Laenge.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Strangleitung
        '
        Me.Label_Strangleitung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Strangleitung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Strangleitung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Strangleitung.Location = New System.Drawing.Point(23, 196)
        Me.Label_Strangleitung.Name = "Label_Strangleitung"
        Me.Label_Strangleitung.Size = New System.Drawing.Size(137, 16)
        Me.Label_Strangleitung.TabIndex = 112
        Me.Label_Strangleitung.Text = "Strangleitung"
        Me.Label_Strangleitung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Steigleitung_Laenge
        '
        Me.Text_Steigleitung_Laenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Steigleitung_Laenge.DecimalPlaces = 1
        Me.Text_Steigleitung_Laenge.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Steigleitung_Laenge.Location = New System.Drawing.Point(314, 145)
        Me.Text_Steigleitung_Laenge.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Steigleitung_Laenge.Name = "Text_Steigleitung_Laenge"
        Me.Text_Steigleitung_Laenge.Size = New System.Drawing.Size(88, 20)
        Me.Text_Steigleitung_Laenge.TabIndex = 0
        Me.Text_Steigleitung_Laenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Steigleitung_Laenge.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Steigleitung
        '
        Me.Label_Steigleitung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Steigleitung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Steigleitung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Steigleitung.Location = New System.Drawing.Point(23, 122)
        Me.Label_Steigleitung.Name = "Label_Steigleitung"
        Me.Label_Steigleitung.Size = New System.Drawing.Size(137, 16)
        Me.Label_Steigleitung.TabIndex = 110
        Me.Label_Steigleitung.Text = "Steigleitung"
        Me.Label_Steigleitung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Form_Anlage_Heizung_Detailwerte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(564, 416)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Group_Detailwerte_Heizung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Anlage_Heizung_Detailwerte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detailwerte Heizung"
        CType(Me.Group_Detailwerte_Heizung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Detailwerte_Heizung.ResumeLayout(False)
        Me.Group_Detailwerte_Heizung.PerformLayout()
        CType(Me.Text_Anbindeleitung_Waermedurchgangszahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strangleitung_Waermedurchgangszahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Steigleitung_Waermedurchgangszahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anbindeleitung_Laenge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strangleitung_Laenge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Steigleitung_Laenge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Group_Detailwerte_Heizung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Verteilung As System.Windows.Forms.Label
    Friend WithEvents Text_Steigleitung_Waermedurchgangszahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Steigleitung_Waermedurchgangszahl As System.Windows.Forms.Label
    Friend WithEvents Text_Anbindeleitung_Laenge As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Anbindeleitung As System.Windows.Forms.Label
    Friend WithEvents Text_Strangleitung_Laenge As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Strangleitung As System.Windows.Forms.Label
    Friend WithEvents Text_Steigleitung_Laenge As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Steigleitung As System.Windows.Forms.Label
    Friend WithEvents Check_Steigleitung_Waermedurchgangszahl As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Anbindeleitung_Laenge As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Strangleitung_Laenge As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Steigleitung_Laenge As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Steigleitung_Laenge As System.Windows.Forms.Label
    Friend WithEvents Label_Strangleitung_Laenge As System.Windows.Forms.Label
    Friend WithEvents Check_Anbindeleitung_Waermedurchgangszahl As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text_Anbindeleitung_Waermedurchgangszahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Anbindeleitung_Waermedurchgangszahl As System.Windows.Forms.Label
    Friend WithEvents Label_Anbindeleitung_Laenge As System.Windows.Forms.Label
    Friend WithEvents Check_Strangleitung_Waermedurchgangszahl As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text_Strangleitung_Waermedurchgangszahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Strangleitung_Waermedurchgangszahl As System.Windows.Forms.Label
    Friend WithEvents Label_Uebergabe As System.Windows.Forms.Label
    Friend WithEvents Label_Uebergabe_nicht_vorhanden As System.Windows.Forms.Label
    Friend WithEvents Check_Uebergabe_nicht_vorhanden As System.Windows.Forms.CheckBox
End Class
