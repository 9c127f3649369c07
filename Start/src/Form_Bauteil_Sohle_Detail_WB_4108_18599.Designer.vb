<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_Sohle_Detail_WB_4108_18599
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.FormelControl_Flaeche = New Steuerelement_Formelberechnung.FormelControl()
        Me.Text_UWert = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_UWert = New System.Windows.Forms.Label()
        Me.Label_Nutzungsart = New System.Windows.Forms.Label()
        Me.Auswahl_Nutzungsart = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Referenzbauteil = New System.Windows.Forms.ComboBox()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Waermedurchlasswiderstand = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende = New System.Windows.Forms.ComboBox()
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende = New System.Windows.Forms.Label()
        Me.Label_Waermedurchlasswiderstand = New System.Windows.Forms.Label()
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung = New System.Windows.Forms.ComboBox()
        Me.Label_Waermedurchlasswiderstand_Randdaemmung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Wintergarten_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Wintergarten_Hinweis_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Wintergarten = New System.Windows.Forms.ComboBox()
        Me.Label_Wintergarten = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Bauteilnachweis = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Bauteilnachweis = New System.Windows.Forms.ListBox()
        Me.Label_Bauteilnachweis = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Bodenplattenmass = New Infragistics.Win.Misc.UltraGroupBox()
        Me.FormelControl_Umfang_Bodenplattenmass = New Steuerelement_Formelberechnung.FormelControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Umfang_Bodenplattenmass = New System.Windows.Forms.Label()
        Me.FormelControl_Flaeche_Bodenplattenmass = New Steuerelement_Formelberechnung.FormelControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Flaeche_Bodenplattenmass = New System.Windows.Forms.Label()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Check_Berechnung_Fensterflaechenanteil = New System.Windows.Forms.CheckBox()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Frame_Waermedurchlasswiderstand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Waermedurchlasswiderstand.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Wintergarten_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Wintergarten_Allgemeines.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Bauteilnachweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Bauteilnachweis.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Bodenplattenmass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Bodenplattenmass.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(711, 164)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_UWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_UWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Referenzbauteil)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Flaeche)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(711, 164)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'FormelControl_Flaeche
        '
        Me.FormelControl_Flaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche.Formel = ""
        Me.FormelControl_Flaeche.Location = New System.Drawing.Point(231, 29)
        Me.FormelControl_Flaeche.Margin = New System.Windows.Forms.Padding(4)
        Me.FormelControl_Flaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche.Name = "FormelControl_Flaeche"
        Me.FormelControl_Flaeche.Size = New System.Drawing.Size(404, 20)
        Me.FormelControl_Flaeche.TabIndex = 0
        Me.FormelControl_Flaeche.Wert = 0.0!
        '
        'Text_UWert
        '
        Me.Text_UWert.DecimalPlaces = 4
        Me.Text_UWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert.Location = New System.Drawing.Point(231, 55)
        Me.Text_UWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert.Name = "Text_UWert"
        Me.Text_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_UWert.TabIndex = 1
        Me.Text_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(169, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "[W/(m²K)]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(169, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_UWert
        '
        Me.Label_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert.Location = New System.Drawing.Point(15, 56)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(216, 16)
        Me.Label_UWert.TabIndex = 82
        Me.Label_UWert.Text = "U-Wert"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nutzungsart
        '
        Me.Label_Nutzungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsart.Location = New System.Drawing.Point(15, 82)
        Me.Label_Nutzungsart.Name = "Label_Nutzungsart"
        Me.Label_Nutzungsart.Size = New System.Drawing.Size(216, 17)
        Me.Label_Nutzungsart.TabIndex = 91
        Me.Label_Nutzungsart.Text = "Nutzungsart"
        Me.Label_Nutzungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Nutzungsart
        '
        Me.Auswahl_Nutzungsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nutzungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsart.Location = New System.Drawing.Point(231, 82)
        Me.Auswahl_Nutzungsart.Name = "Auswahl_Nutzungsart"
        Me.Auswahl_Nutzungsart.Size = New System.Drawing.Size(404, 21)
        Me.Auswahl_Nutzungsart.TabIndex = 3
        '
        'Auswahl_Referenzbauteil
        '
        Me.Auswahl_Referenzbauteil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Referenzbauteil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzbauteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzbauteil.Location = New System.Drawing.Point(315, 55)
        Me.Auswahl_Referenzbauteil.Name = "Auswahl_Referenzbauteil"
        Me.Auswahl_Referenzbauteil.Size = New System.Drawing.Size(320, 21)
        Me.Auswahl_Referenzbauteil.TabIndex = 2
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(15, 30)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaeche.TabIndex = 80
        Me.Label_Flaeche.Text = "Fläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Waermedurchlasswiderstand)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(711, 164)
        '
        'Frame_Waermedurchlasswiderstand
        '
        Me.Frame_Waermedurchlasswiderstand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Label_Waermedurchlasswiderstand)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung)
        Me.Frame_Waermedurchlasswiderstand.Controls.Add(Me.Label_Waermedurchlasswiderstand_Randdaemmung)
        Me.Frame_Waermedurchlasswiderstand.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Waermedurchlasswiderstand.Location = New System.Drawing.Point(0, 3)
        Me.Frame_Waermedurchlasswiderstand.Name = "Frame_Waermedurchlasswiderstand"
        Me.Frame_Waermedurchlasswiderstand.Size = New System.Drawing.Size(691, 164)
        Me.Frame_Waermedurchlasswiderstand.TabIndex = 1
        Me.Frame_Waermedurchlasswiderstand.Text = "Wärmedurchlasswiderstand"
        Me.Frame_Waermedurchlasswiderstand.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende
        '
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.DropDownHeight = 250
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.IntegralHeight = False
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Location = New System.Drawing.Point(261, 83)
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Name = "Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende"
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.Size = New System.Drawing.Size(200, 21)
        Me.Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende.TabIndex = 1
        '
        'Label_Waermedurchlasswiderstand_erdberuehrter_Waende
        '
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Location = New System.Drawing.Point(23, 85)
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Name = "Label_Waermedurchlasswiderstand_erdberuehrter_Waende"
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Size = New System.Drawing.Size(232, 16)
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.TabIndex = 120
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.Text = "der erdberührten Wände"
        Me.Label_Waermedurchlasswiderstand_erdberuehrter_Waende.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermedurchlasswiderstand
        '
        Me.Label_Waermedurchlasswiderstand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermedurchlasswiderstand.Location = New System.Drawing.Point(23, 31)
        Me.Label_Waermedurchlasswiderstand.Name = "Label_Waermedurchlasswiderstand"
        Me.Label_Waermedurchlasswiderstand.Size = New System.Drawing.Size(533, 16)
        Me.Label_Waermedurchlasswiderstand.TabIndex = 118
        Me.Label_Waermedurchlasswiderstand.Text = "Wärmedurchlasswiderstand"
        Me.Label_Waermedurchlasswiderstand.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Waermedurchlasswiderstand_Randdaemmung
        '
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.DropDownHeight = 250
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.IntegralHeight = False
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Location = New System.Drawing.Point(261, 56)
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Name = "Auswahl_Waermedurchlasswiderstand_Randdaemmung"
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.Size = New System.Drawing.Size(200, 21)
        Me.Auswahl_Waermedurchlasswiderstand_Randdaemmung.TabIndex = 0
        '
        'Label_Waermedurchlasswiderstand_Randdaemmung
        '
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Location = New System.Drawing.Point(23, 58)
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Name = "Label_Waermedurchlasswiderstand_Randdaemmung"
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Size = New System.Drawing.Size(232, 16)
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.TabIndex = 116
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.Text = "der zusätzlichen Randdämmung"
        Me.Label_Waermedurchlasswiderstand_Randdaemmung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Wintergarten_Allgemeines)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(711, 164)
        '
        'Frame_Wintergarten_Allgemeines
        '
        Me.Frame_Wintergarten_Allgemeines.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Wintergarten_Allgemeines.Controls.Add(Me.Label_Wintergarten_Hinweis_1)
        Me.Frame_Wintergarten_Allgemeines.Controls.Add(Me.Auswahl_Wintergarten)
        Me.Frame_Wintergarten_Allgemeines.Controls.Add(Me.Label_Wintergarten)
        Me.Frame_Wintergarten_Allgemeines.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Wintergarten_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Wintergarten_Allgemeines.Name = "Frame_Wintergarten_Allgemeines"
        Me.Frame_Wintergarten_Allgemeines.Size = New System.Drawing.Size(651, 164)
        Me.Frame_Wintergarten_Allgemeines.TabIndex = 0
        Me.Frame_Wintergarten_Allgemeines.Text = "Allgemeines"
        Me.Frame_Wintergarten_Allgemeines.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Label_Wintergarten_Hinweis_1
        '
        Me.Label_Wintergarten_Hinweis_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Wintergarten_Hinweis_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Hinweis_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Wintergarten_Hinweis_1.Location = New System.Drawing.Point(23, 29)
        Me.Label_Wintergarten_Hinweis_1.Name = "Label_Wintergarten_Hinweis_1"
        Me.Label_Wintergarten_Hinweis_1.Size = New System.Drawing.Size(610, 16)
        Me.Label_Wintergarten_Hinweis_1.TabIndex = 156
        Me.Label_Wintergarten_Hinweis_1.Text = "Dieses Sohle, ist eine Sohle zwischen dem Wintergarten und dem Erdreich."
        Me.Label_Wintergarten_Hinweis_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Wintergarten
        '
        Me.Auswahl_Wintergarten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Wintergarten.DropDownHeight = 250
        Me.Auswahl_Wintergarten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Wintergarten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Wintergarten.IntegralHeight = False
        Me.Auswahl_Wintergarten.Location = New System.Drawing.Point(231, 56)
        Me.Auswahl_Wintergarten.Name = "Auswahl_Wintergarten"
        Me.Auswahl_Wintergarten.Size = New System.Drawing.Size(402, 21)
        Me.Auswahl_Wintergarten.TabIndex = 0
        '
        'Label_Wintergarten
        '
        Me.Label_Wintergarten.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten.Location = New System.Drawing.Point(23, 58)
        Me.Label_Wintergarten.Name = "Label_Wintergarten"
        Me.Label_Wintergarten.Size = New System.Drawing.Size(191, 16)
        Me.Label_Wintergarten.TabIndex = 116
        Me.Label_Wintergarten.Text = "Dieses Bauteil gehört zu"
        Me.Label_Wintergarten.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Bauteilnachweis)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(711, 164)
        '
        'Frame_Bauteilnachweis
        '
        Me.Frame_Bauteilnachweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Bauteilnachweis.Controls.Add(Me.Auswahl_Bauteilnachweis)
        Me.Frame_Bauteilnachweis.Controls.Add(Me.Label_Bauteilnachweis)
        Me.Frame_Bauteilnachweis.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Bauteilnachweis.Location = New System.Drawing.Point(-4, 0)
        Me.Frame_Bauteilnachweis.Name = "Frame_Bauteilnachweis"
        Me.Frame_Bauteilnachweis.Size = New System.Drawing.Size(655, 164)
        Me.Frame_Bauteilnachweis.TabIndex = 4
        Me.Frame_Bauteilnachweis.Text = "Bauteilnachweis"
        Me.Frame_Bauteilnachweis.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Bauteilnachweis
        '
        Me.Auswahl_Bauteilnachweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Bauteilnachweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auswahl_Bauteilnachweis.FormattingEnabled = True
        Me.Auswahl_Bauteilnachweis.HorizontalScrollbar = True
        Me.Auswahl_Bauteilnachweis.ItemHeight = 16
        Me.Auswahl_Bauteilnachweis.Location = New System.Drawing.Point(26, 47)
        Me.Auswahl_Bauteilnachweis.Name = "Auswahl_Bauteilnachweis"
        Me.Auswahl_Bauteilnachweis.Size = New System.Drawing.Size(604, 84)
        Me.Auswahl_Bauteilnachweis.TabIndex = 119
        '
        'Label_Bauteilnachweis
        '
        Me.Label_Bauteilnachweis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteilnachweis.Location = New System.Drawing.Point(27, 23)
        Me.Label_Bauteilnachweis.Name = "Label_Bauteilnachweis"
        Me.Label_Bauteilnachweis.Size = New System.Drawing.Size(191, 16)
        Me.Label_Bauteilnachweis.TabIndex = 118
        Me.Label_Bauteilnachweis.Text = "Änderung von Außenbauteilen"
        Me.Label_Bauteilnachweis.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Bodenplattenmass)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(711, 164)
        '
        'Frame_Bodenplattenmass
        '
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label8)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.FormelControl_Umfang_Bodenplattenmass)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label3)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label_Umfang_Bodenplattenmass)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.FormelControl_Flaeche_Bodenplattenmass)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label4)
        Me.Frame_Bodenplattenmass.Controls.Add(Me.Label_Flaeche_Bodenplattenmass)
        Me.Frame_Bodenplattenmass.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Bodenplattenmass.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Bodenplattenmass.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Bodenplattenmass.Name = "Frame_Bodenplattenmass"
        Me.Frame_Bodenplattenmass.Size = New System.Drawing.Size(711, 164)
        Me.Frame_Bodenplattenmass.TabIndex = 0
        Me.Frame_Bodenplattenmass.Text = "Bodenplattenmaß"
        Me.Frame_Bodenplattenmass.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'FormelControl_Umfang_Bodenplattenmass
        '
        Me.FormelControl_Umfang_Bodenplattenmass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Umfang_Bodenplattenmass.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Umfang_Bodenplattenmass.Formel = ""
        Me.FormelControl_Umfang_Bodenplattenmass.Location = New System.Drawing.Point(231, 55)
        Me.FormelControl_Umfang_Bodenplattenmass.Margin = New System.Windows.Forms.Padding(4)
        Me.FormelControl_Umfang_Bodenplattenmass.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Umfang_Bodenplattenmass.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Umfang_Bodenplattenmass.Nachkommastellen = 2.0!
        Me.FormelControl_Umfang_Bodenplattenmass.Name = "FormelControl_Umfang_Bodenplattenmass"
        Me.FormelControl_Umfang_Bodenplattenmass.Size = New System.Drawing.Size(404, 20)
        Me.FormelControl_Umfang_Bodenplattenmass.TabIndex = 1
        Me.FormelControl_Umfang_Bodenplattenmass.Wert = 0.0!
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(169, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "[m]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Umfang_Bodenplattenmass
        '
        Me.Label_Umfang_Bodenplattenmass.BackColor = System.Drawing.Color.Transparent
        Me.Label_Umfang_Bodenplattenmass.Location = New System.Drawing.Point(15, 56)
        Me.Label_Umfang_Bodenplattenmass.Name = "Label_Umfang_Bodenplattenmass"
        Me.Label_Umfang_Bodenplattenmass.Size = New System.Drawing.Size(216, 16)
        Me.Label_Umfang_Bodenplattenmass.TabIndex = 94
        Me.Label_Umfang_Bodenplattenmass.Text = "Umfang"
        Me.Label_Umfang_Bodenplattenmass.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FormelControl_Flaeche_Bodenplattenmass
        '
        Me.FormelControl_Flaeche_Bodenplattenmass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche_Bodenplattenmass.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche_Bodenplattenmass.Formel = ""
        Me.FormelControl_Flaeche_Bodenplattenmass.Location = New System.Drawing.Point(231, 29)
        Me.FormelControl_Flaeche_Bodenplattenmass.Margin = New System.Windows.Forms.Padding(4)
        Me.FormelControl_Flaeche_Bodenplattenmass.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche_Bodenplattenmass.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche_Bodenplattenmass.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche_Bodenplattenmass.Name = "FormelControl_Flaeche_Bodenplattenmass"
        Me.FormelControl_Flaeche_Bodenplattenmass.Size = New System.Drawing.Size(404, 20)
        Me.FormelControl_Flaeche_Bodenplattenmass.TabIndex = 0
        Me.FormelControl_Flaeche_Bodenplattenmass.Wert = 0.0!
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(169, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 92
        Me.Label4.Text = "[m²]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaeche_Bodenplattenmass
        '
        Me.Label_Flaeche_Bodenplattenmass.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche_Bodenplattenmass.Location = New System.Drawing.Point(15, 30)
        Me.Label_Flaeche_Bodenplattenmass.Name = "Label_Flaeche_Bodenplattenmass"
        Me.Label_Flaeche_Bodenplattenmass.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaeche_Bodenplattenmass.TabIndex = 80
        Me.Label_Flaeche_Bodenplattenmass.Text = "Fläche"
        Me.Label_Flaeche_Bodenplattenmass.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(521, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 5
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Check_Berechnung_Fensterflaechenanteil
        '
        Me.Check_Berechnung_Fensterflaechenanteil.AutoSize = True
        Me.Check_Berechnung_Fensterflaechenanteil.Enabled = False
        Me.Check_Berechnung_Fensterflaechenanteil.Location = New System.Drawing.Point(20, 262)
        Me.Check_Berechnung_Fensterflaechenanteil.Name = "Check_Berechnung_Fensterflaechenanteil"
        Me.Check_Berechnung_Fensterflaechenanteil.Size = New System.Drawing.Size(393, 17)
        Me.Check_Berechnung_Fensterflaechenanteil.TabIndex = 4
        Me.Check_Berechnung_Fensterflaechenanteil.Text = "Dieses Bauteil bei der Berechnung des Fensterflächenanteils berücksichtigen."
        Me.Check_Berechnung_Fensterflaechenanteil.UseVisualStyleBackColor = True
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControl.Size = New System.Drawing.Size(735, 207)
        Me.UltraTabControl.Style = CType(4, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl.TabIndex = 3
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.Key = "Allg"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        UltraTab2.Key = "RWD"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "Wärmedurchlasswiderstand"
        UltraTab2.Visible = False
        UltraTab3.Key = "WG"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Wintergarten"
        UltraTab4.Key = "BTN"
        UltraTab4.TabPage = Me.UltraTabPageControl3
        UltraTab4.Text = "Bauteilnachweis"
        UltraTab5.Key = "BP"
        UltraTab5.TabPage = Me.UltraTabPageControl4
        UltraTab5.Text = "Bodeplattenmaß"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(711, 164)
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(564, 268)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(637, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 6
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(420, 19)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 2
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(405, 20)
        Me.Text_Bezeichnung.TabIndex = 1
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 0
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(238, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(340, 13)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "Hinweis: Hier ist nur der exponierten Umfang gegen Außenluft gemeint."
        '
        'Form_Bauteil_Sohle_Detail_WB_4108_18599
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(759, 363)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Check_Berechnung_Fensterflaechenanteil)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Bauteil_Sohle_Detail_WB_4108_18599"
        Me.Text = "Form_Bauteil_Sohle_Detail_4108"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Frame_Waermedurchlasswiderstand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Waermedurchlasswiderstand.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Wintergarten_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Wintergarten_Allgemeines.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Bauteilnachweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Bauteilnachweis.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Bodenplattenmass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Bodenplattenmass.ResumeLayout(False)
        Me.Frame_Bodenplattenmass.PerformLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents FormelControl_Flaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Text_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_UWert As System.Windows.Forms.Label
    Friend WithEvents Label_Nutzungsart As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Nutzungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Auswahl_Referenzbauteil As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Wintergarten_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Wintergarten As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Wintergarten As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Hinweis_1 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Bauteilnachweis As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Bauteilnachweis As System.Windows.Forms.ListBox
    Friend WithEvents Label_Bauteilnachweis As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Bodenplattenmass As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents FormelControl_Umfang_Bodenplattenmass As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Umfang_Bodenplattenmass As System.Windows.Forms.Label
    Friend WithEvents FormelControl_Flaeche_Bodenplattenmass As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Flaeche_Bodenplattenmass As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Waermedurchlasswiderstand As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Waermedurchlasswiderstand_erdberuehrter_Waende As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Waermedurchlasswiderstand_erdberuehrter_Waende As System.Windows.Forms.Label
    Friend WithEvents Label_Waermedurchlasswiderstand As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Waermedurchlasswiderstand_Randdaemmung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Waermedurchlasswiderstand_Randdaemmung As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
