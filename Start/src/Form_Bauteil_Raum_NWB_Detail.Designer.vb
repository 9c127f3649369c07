<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Bauteil_Raum_NWB_Detail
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Zone = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Zone1 = New System.Windows.Forms.ComboBox()
        Me.Label_Auswahl_Zone1 = New System.Windows.Forms.Label()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.FormelControl_Nettoflaeche = New Steuerelement_Formelberechnung.FormelControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Nettoflaeche = New System.Windows.Forms.Label()
        Me.FormelControl_Lueftungsvolumen = New Steuerelement_Formelberechnung.FormelControl()
        Me.FormelControl_Bruttovolumen = New Steuerelement_Formelberechnung.FormelControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FormelControl_Bruttoflaeche = New Steuerelement_Formelberechnung.FormelControl()
        Me.Label_Lueftungsvolumen = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Bruttovolumen = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.FormelControl_Nutzflaeche = New Steuerelement_Formelberechnung.FormelControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_Nutzflaeche = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Zone.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Zone)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(621, 237)
        '
        'Frame_Zone
        '
        Me.Frame_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone1)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone1)
        Me.Frame_Zone.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Zone.Location = New System.Drawing.Point(0, 165)
        Me.Frame_Zone.Name = "Frame_Zone"
        Me.Frame_Zone.Size = New System.Drawing.Size(621, 72)
        Me.Frame_Zone.TabIndex = 1
        Me.Frame_Zone.Text = "Zonenzuordnung"
        Me.Frame_Zone.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Zone1
        '
        Me.Auswahl_Zone1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone1.Location = New System.Drawing.Point(100, 35)
        Me.Auswahl_Zone1.Name = "Auswahl_Zone1"
        Me.Auswahl_Zone1.Size = New System.Drawing.Size(505, 21)
        Me.Auswahl_Zone1.TabIndex = 0
        '
        'Label_Auswahl_Zone1
        '
        Me.Label_Auswahl_Zone1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone1.Location = New System.Drawing.Point(13, 31)
        Me.Label_Auswahl_Zone1.Name = "Label_Auswahl_Zone1"
        Me.Label_Auswahl_Zone1.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone1.TabIndex = 66
        Me.Label_Auswahl_Zone1.Text = "Zone 1"
        Me.Label_Auswahl_Zone1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Nutzflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label5)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Nettoflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label3)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nettoflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Lueftungsvolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Bruttovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label4)
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Bruttoflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Lueftungsvolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Bruttovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Flaeche)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(621, 159)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'FormelControl_Nettoflaeche
        '
        Me.FormelControl_Nettoflaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Nettoflaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Nettoflaeche.Formel = ""
        Me.FormelControl_Nettoflaeche.Location = New System.Drawing.Point(196, 52)
        Me.FormelControl_Nettoflaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Nettoflaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Nettoflaeche.Nachkommastellen = 2!
        Me.FormelControl_Nettoflaeche.Name = "FormelControl_Nettoflaeche"
        Me.FormelControl_Nettoflaeche.Size = New System.Drawing.Size(409, 20)
        Me.FormelControl_Nettoflaeche.TabIndex = 1
        Me.FormelControl_Nettoflaeche.Wert = 0!
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(166, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "[m²]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nettoflaeche
        '
        Me.Label_Nettoflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nettoflaeche.Location = New System.Drawing.Point(13, 53)
        Me.Label_Nettoflaeche.Name = "Label_Nettoflaeche"
        Me.Label_Nettoflaeche.Size = New System.Drawing.Size(177, 16)
        Me.Label_Nettoflaeche.TabIndex = 111
        Me.Label_Nettoflaeche.Text = "Nettogrundfläche"
        Me.Label_Nettoflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FormelControl_Lueftungsvolumen
        '
        Me.FormelControl_Lueftungsvolumen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Lueftungsvolumen.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Lueftungsvolumen.Formel = ""
        Me.FormelControl_Lueftungsvolumen.Location = New System.Drawing.Point(196, 130)
        Me.FormelControl_Lueftungsvolumen.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Lueftungsvolumen.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Lueftungsvolumen.Nachkommastellen = 2!
        Me.FormelControl_Lueftungsvolumen.Name = "FormelControl_Lueftungsvolumen"
        Me.FormelControl_Lueftungsvolumen.Size = New System.Drawing.Size(409, 20)
        Me.FormelControl_Lueftungsvolumen.TabIndex = 4
        Me.FormelControl_Lueftungsvolumen.Wert = 0!
        '
        'FormelControl_Bruttovolumen
        '
        Me.FormelControl_Bruttovolumen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Bruttovolumen.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Bruttovolumen.Formel = ""
        Me.FormelControl_Bruttovolumen.Location = New System.Drawing.Point(196, 104)
        Me.FormelControl_Bruttovolumen.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Bruttovolumen.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Bruttovolumen.Nachkommastellen = 2!
        Me.FormelControl_Bruttovolumen.Name = "FormelControl_Bruttovolumen"
        Me.FormelControl_Bruttovolumen.Size = New System.Drawing.Size(409, 20)
        Me.FormelControl_Bruttovolumen.TabIndex = 3
        Me.FormelControl_Bruttovolumen.Wert = 0!
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(166, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "[m³]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FormelControl_Bruttoflaeche
        '
        Me.FormelControl_Bruttoflaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Bruttoflaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Bruttoflaeche.Formel = ""
        Me.FormelControl_Bruttoflaeche.Location = New System.Drawing.Point(196, 26)
        Me.FormelControl_Bruttoflaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Bruttoflaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Bruttoflaeche.Nachkommastellen = 2!
        Me.FormelControl_Bruttoflaeche.Name = "FormelControl_Bruttoflaeche"
        Me.FormelControl_Bruttoflaeche.Size = New System.Drawing.Size(409, 20)
        Me.FormelControl_Bruttoflaeche.TabIndex = 0
        Me.FormelControl_Bruttoflaeche.Wert = 0!
        '
        'Label_Lueftungsvolumen
        '
        Me.Label_Lueftungsvolumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftungsvolumen.Location = New System.Drawing.Point(13, 131)
        Me.Label_Lueftungsvolumen.Name = "Label_Lueftungsvolumen"
        Me.Label_Lueftungsvolumen.Size = New System.Drawing.Size(177, 16)
        Me.Label_Lueftungsvolumen.TabIndex = 108
        Me.Label_Lueftungsvolumen.Text = "Lüftungsvolumen"
        Me.Label_Lueftungsvolumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(166, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "[m³]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Bruttovolumen
        '
        Me.Label_Bruttovolumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bruttovolumen.Location = New System.Drawing.Point(13, 105)
        Me.Label_Bruttovolumen.Name = "Label_Bruttovolumen"
        Me.Label_Bruttovolumen.Size = New System.Drawing.Size(177, 16)
        Me.Label_Bruttovolumen.TabIndex = 105
        Me.Label_Bruttovolumen.Text = "Bruttovolumen"
        Me.Label_Bruttovolumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(166, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(13, 27)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(177, 16)
        Me.Label_Flaeche.TabIndex = 80
        Me.Label_Flaeche.Text = "Bruttofläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(643, 280)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl.TabHeaderAreaAppearance = Appearance1
        Me.UltraTabControl.TabIndex = 2
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(621, 237)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(564, 268)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(545, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 4
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(429, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 3
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(309, 19)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 1
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = True
        Me.CheckAktiv.Visible = False
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(313, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 85
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'FormelControl_Nutzflaeche
        '
        Me.FormelControl_Nutzflaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Nutzflaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Nutzflaeche.Formel = ""
        Me.FormelControl_Nutzflaeche.Location = New System.Drawing.Point(196, 78)
        Me.FormelControl_Nutzflaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Nutzflaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Nutzflaeche.Nachkommastellen = 2!
        Me.FormelControl_Nutzflaeche.Name = "FormelControl_Nutzflaeche"
        Me.FormelControl_Nutzflaeche.Size = New System.Drawing.Size(409, 20)
        Me.FormelControl_Nutzflaeche.TabIndex = 2
        Me.FormelControl_Nutzflaeche.Wert = 0!
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(166, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "[m²]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nutzflaeche
        '
        Me.Label_Nutzflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzflaeche.Location = New System.Drawing.Point(13, 79)
        Me.Label_Nutzflaeche.Name = "Label_Nutzflaeche"
        Me.Label_Nutzflaeche.Size = New System.Drawing.Size(177, 16)
        Me.Label_Nutzflaeche.TabIndex = 114
        Me.Label_Nutzflaeche.Text = "Nutzfläche"
        Me.Label_Nutzflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Form_Bauteil_Raum_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(667, 466)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Bauteil_Raum_Detail"
        Me.Text = "Form_Bauteil_Raum_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Zone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Zone.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label_Auswahl_Zone1 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Zone1 As System.Windows.Forms.ComboBox
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Lueftungsvolumen As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Bruttovolumen As System.Windows.Forms.Label
    Friend WithEvents Frame_Zone As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents FormelControl_Bruttoflaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents FormelControl_Bruttovolumen As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents FormelControl_Lueftungsvolumen As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents FormelControl_Nettoflaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Nettoflaeche As System.Windows.Forms.Label
    Friend WithEvents FormelControl_Nutzflaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_Nutzflaeche As System.Windows.Forms.Label
End Class
