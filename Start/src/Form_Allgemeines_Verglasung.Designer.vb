<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Verglasung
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Verglasung_Detail = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Auswahl_Glastyp = New System.Windows.Forms.ComboBox()
        Me.Check_Sonnenschutzverglasung = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text_Teta_e = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text_Teta_D65 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Teta_D65 = New System.Windows.Forms.Label()
        Me.Text_GWert = New System.Windows.Forms.NumericUpDown()
        Me.Label_GWert = New System.Windows.Forms.Label()
        Me.Text_Name = New System.Windows.Forms.TextBox()
        Me.Text_UWert = New System.Windows.Forms.NumericUpDown()
        Me.Label_UWert = New System.Windows.Forms.Label()
        Me.Label_Name = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Aussenliegend = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_gtot_17 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_17 = New System.Windows.Forms.Label()
        Me.Text_gtot_16 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_16 = New System.Windows.Forms.Label()
        Me.Text_gtot_15 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_15 = New System.Windows.Forms.Label()
        Me.Label_gtot_14 = New System.Windows.Forms.Label()
        Me.Text_gtot_14 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text_gtot_6 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_1 = New System.Windows.Forms.Label()
        Me.Label_gtot_6 = New System.Windows.Forms.Label()
        Me.Text_gtot_1 = New System.Windows.Forms.NumericUpDown()
        Me.Text_gtot_5 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_5 = New System.Windows.Forms.Label()
        Me.Label_gtot_2 = New System.Windows.Forms.Label()
        Me.Text_gtot_4 = New System.Windows.Forms.NumericUpDown()
        Me.Text_gtot_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_4 = New System.Windows.Forms.Label()
        Me.Label_gtot_3 = New System.Windows.Forms.Label()
        Me.Text_gtot_3 = New System.Windows.Forms.NumericUpDown()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Innenliegend = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text_gtot_13 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_13 = New System.Windows.Forms.Label()
        Me.Text_gtot_12 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_7 = New System.Windows.Forms.Label()
        Me.Label_gtot_12 = New System.Windows.Forms.Label()
        Me.Text_gtot_7 = New System.Windows.Forms.NumericUpDown()
        Me.Text_gtot_11 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_11 = New System.Windows.Forms.Label()
        Me.Label_gtot_8 = New System.Windows.Forms.Label()
        Me.Text_gtot_10 = New System.Windows.Forms.NumericUpDown()
        Me.Text_gtot_8 = New System.Windows.Forms.NumericUpDown()
        Me.Label_gtot_10 = New System.Windows.Forms.Label()
        Me.Label_gtot_9 = New System.Windows.Forms.Label()
        Me.Text_gtot_9 = New System.Windows.Forms.NumericUpDown()
        Me.Group_Verglasung_Uebersicht = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_Verglasung_Faktor = New System.Windows.Forms.ListView()
        Me.Button_DIN = New System.Windows.Forms.Button()
        Me.Button_Standard = New System.Windows.Forms.Button()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Tab_Sonnenschutz = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Group_Verglasung_Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Verglasung_Detail.SuspendLayout()
        CType(Me.Text_Teta_e, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Teta_D65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_GWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_Aussenliegend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Aussenliegend.SuspendLayout()
        CType(Me.Text_gtot_17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Innenliegend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Innenliegend.SuspendLayout()
        CType(Me.Text_gtot_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_gtot_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Verglasung_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Verglasung_Uebersicht.SuspendLayout()
        CType(Me.Tab_Sonnenschutz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Sonnenschutz.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_Verglasung_Detail)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(387, 335)
        '
        'Group_Verglasung_Detail
        '
        Me.Group_Verglasung_Detail.Controls.Add(Me.Label31)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Auswahl_Glastyp)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Check_Sonnenschutzverglasung)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Label6)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Label7)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Text_Teta_e)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Label1)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Text_Teta_D65)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Label_Teta_D65)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Text_GWert)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Label_GWert)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Text_Name)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Text_UWert)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Label_UWert)
        Me.Group_Verglasung_Detail.Controls.Add(Me.Label_Name)
        Me.Group_Verglasung_Detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Verglasung_Detail.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Verglasung_Detail.Location = New System.Drawing.Point(0, 0)
        Me.Group_Verglasung_Detail.Name = "Group_Verglasung_Detail"
        Me.Group_Verglasung_Detail.Size = New System.Drawing.Size(387, 335)
        Me.Group_Verglasung_Detail.TabIndex = 1
        Me.Group_Verglasung_Detail.Text = "Verglasung Details"
        Me.Group_Verglasung_Detail.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(25, 175)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(209, 16)
        Me.Label31.TabIndex = 162
        Me.Label31.Text = "Art der Verglasung"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Glastyp
        '
        Me.Auswahl_Glastyp.DropDownHeight = 200
        Me.Auswahl_Glastyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Glastyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Glastyp.IntegralHeight = False
        Me.Auswahl_Glastyp.Location = New System.Drawing.Point(240, 174)
        Me.Auswahl_Glastyp.Name = "Auswahl_Glastyp"
        Me.Auswahl_Glastyp.Size = New System.Drawing.Size(197, 21)
        Me.Auswahl_Glastyp.TabIndex = 160
        '
        'Check_Sonnenschutzverglasung
        '
        Me.Check_Sonnenschutzverglasung.AutoSize = True
        Me.Check_Sonnenschutzverglasung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Sonnenschutzverglasung.Location = New System.Drawing.Point(240, 201)
        Me.Check_Sonnenschutzverglasung.Name = "Check_Sonnenschutzverglasung"
        Me.Check_Sonnenschutzverglasung.Size = New System.Drawing.Size(146, 17)
        Me.Check_Sonnenschutzverglasung.TabIndex = 161
        Me.Check_Sonnenschutzverglasung.Text = "Sonnenschutzverglasung"
        Me.Check_Sonnenschutzverglasung.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(36, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 16)
        Me.Label6.TabIndex = 128
        Me.Label6.Text = "e"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(36, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 16)
        Me.Label7.TabIndex = 127
        Me.Label7.Text = "D65"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Teta_e
        '
        Me.Text_Teta_e.DecimalPlaces = 2
        Me.Text_Teta_e.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Teta_e.Location = New System.Drawing.Point(240, 122)
        Me.Text_Teta_e.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_Teta_e.Name = "Text_Teta_e"
        Me.Text_Teta_e.Size = New System.Drawing.Size(88, 20)
        Me.Text_Teta_e.TabIndex = 3
        Me.Text_Teta_e.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Teta_e.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Symbol", 14.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(23, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 21)
        Me.Label1.TabIndex = 110
        Me.Label1.Text = "t"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Teta_D65
        '
        Me.Text_Teta_D65.DecimalPlaces = 2
        Me.Text_Teta_D65.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Teta_D65.Location = New System.Drawing.Point(240, 148)
        Me.Text_Teta_D65.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_Teta_D65.Name = "Text_Teta_D65"
        Me.Text_Teta_D65.Size = New System.Drawing.Size(88, 20)
        Me.Text_Teta_D65.TabIndex = 4
        Me.Text_Teta_D65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Teta_D65.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_Teta_D65
        '
        Me.Label_Teta_D65.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teta_D65.Font = New System.Drawing.Font("Symbol", 14.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label_Teta_D65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Teta_D65.Location = New System.Drawing.Point(23, 144)
        Me.Label_Teta_D65.Name = "Label_Teta_D65"
        Me.Label_Teta_D65.Size = New System.Drawing.Size(36, 21)
        Me.Label_Teta_D65.TabIndex = 108
        Me.Label_Teta_D65.Text = "t"
        Me.Label_Teta_D65.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_GWert
        '
        Me.Text_GWert.DecimalPlaces = 2
        Me.Text_GWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_GWert.Location = New System.Drawing.Point(240, 96)
        Me.Text_GWert.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_GWert.Name = "Text_GWert"
        Me.Text_GWert.Size = New System.Drawing.Size(88, 20)
        Me.Text_GWert.TabIndex = 2
        Me.Text_GWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_GWert.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_GWert
        '
        Me.Label_GWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_GWert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_GWert.Location = New System.Drawing.Point(23, 97)
        Me.Label_GWert.Name = "Label_GWert"
        Me.Label_GWert.Size = New System.Drawing.Size(211, 16)
        Me.Label_GWert.TabIndex = 106
        Me.Label_GWert.Text = "G-Wert"
        Me.Label_GWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Name
        '
        Me.Text_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Name.Location = New System.Drawing.Point(240, 44)
        Me.Text_Name.Name = "Text_Name"
        Me.Text_Name.Size = New System.Drawing.Size(133, 20)
        Me.Text_Name.TabIndex = 0
        '
        'Text_UWert
        '
        Me.Text_UWert.DecimalPlaces = 2
        Me.Text_UWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert.Location = New System.Drawing.Point(240, 70)
        Me.Text_UWert.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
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
        Me.Label_UWert.Location = New System.Drawing.Point(23, 71)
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
        Me.Label_Name.Location = New System.Drawing.Point(23, 45)
        Me.Label_Name.Name = "Label_Name"
        Me.Label_Name.Size = New System.Drawing.Size(211, 16)
        Me.Label_Name.TabIndex = 101
        Me.Label_Name.Text = "Name"
        Me.Label_Name.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Aussenliegend)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(507, 335)
        '
        'Group_Aussenliegend
        '
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_17)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_17)
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_16)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_16)
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_15)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_15)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_14)
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_14)
        Me.Group_Aussenliegend.Controls.Add(Me.Label8)
        Me.Group_Aussenliegend.Controls.Add(Me.Label3)
        Me.Group_Aussenliegend.Controls.Add(Me.Label2)
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_6)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_1)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_6)
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_1)
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_5)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_5)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_2)
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_4)
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_2)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_4)
        Me.Group_Aussenliegend.Controls.Add(Me.Label_gtot_3)
        Me.Group_Aussenliegend.Controls.Add(Me.Text_gtot_3)
        Me.Group_Aussenliegend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Aussenliegend.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Aussenliegend.Location = New System.Drawing.Point(0, 0)
        Me.Group_Aussenliegend.Name = "Group_Aussenliegend"
        Me.Group_Aussenliegend.Size = New System.Drawing.Size(507, 335)
        Me.Group_Aussenliegend.TabIndex = 0
        Me.Group_Aussenliegend.Text = "Außenliegende Sonnenschutzvorrichtung"
        Me.Group_Aussenliegend.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_gtot_17
        '
        Me.Text_gtot_17.DecimalPlaces = 2
        Me.Text_gtot_17.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_17.Location = New System.Drawing.Point(240, 278)
        Me.Text_gtot_17.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_17.Name = "Text_gtot_17"
        Me.Text_gtot_17.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_17.TabIndex = 9
        Me.Text_gtot_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_17.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_17
        '
        Me.Label_gtot_17.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_17.Location = New System.Drawing.Point(23, 279)
        Me.Label_gtot_17.Name = "Label_gtot_17"
        Me.Label_gtot_17.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_17.TabIndex = 135
        Me.Label_gtot_17.Text = "Rollladen dunkelgrau (85% geschlossen)"
        Me.Label_gtot_17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_16
        '
        Me.Text_gtot_16.DecimalPlaces = 2
        Me.Text_gtot_16.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_16.Location = New System.Drawing.Point(240, 252)
        Me.Text_gtot_16.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_16.Name = "Text_gtot_16"
        Me.Text_gtot_16.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_16.TabIndex = 8
        Me.Text_gtot_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_16.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_16
        '
        Me.Label_gtot_16.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_16.Location = New System.Drawing.Point(23, 253)
        Me.Label_gtot_16.Name = "Label_gtot_16"
        Me.Label_gtot_16.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_16.TabIndex = 134
        Me.Label_gtot_16.Text = "Rollladen weiß (85% geschlossen)"
        Me.Label_gtot_16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_15
        '
        Me.Text_gtot_15.DecimalPlaces = 2
        Me.Text_gtot_15.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_15.Location = New System.Drawing.Point(240, 226)
        Me.Text_gtot_15.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_15.Name = "Text_gtot_15"
        Me.Text_gtot_15.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_15.TabIndex = 7
        Me.Text_gtot_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_15.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_15
        '
        Me.Label_gtot_15.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_15.Location = New System.Drawing.Point(23, 227)
        Me.Label_gtot_15.Name = "Label_gtot_15"
        Me.Label_gtot_15.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_15.TabIndex = 133
        Me.Label_gtot_15.Text = "Rollladen dunkelgrau (95% geschlossen)"
        Me.Label_gtot_15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gtot_14
        '
        Me.Label_gtot_14.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_14.Location = New System.Drawing.Point(23, 201)
        Me.Label_gtot_14.Name = "Label_gtot_14"
        Me.Label_gtot_14.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_14.TabIndex = 132
        Me.Label_gtot_14.Text = "Rollladen weiß (95% geschlossen)"
        Me.Label_gtot_14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_14
        '
        Me.Text_gtot_14.DecimalPlaces = 2
        Me.Text_gtot_14.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_14.Location = New System.Drawing.Point(240, 200)
        Me.Text_gtot_14.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_14.Name = "Text_gtot_14"
        Me.Text_gtot_14.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_14.TabIndex = 6
        Me.Text_gtot_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_14.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(23, 307)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(456, 16)
        Me.Label8.TabIndex = 127
        Me.Label8.Text = "Berechnung von gtot nach DIN EN 52022-1"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(262, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 16)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "g"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(266, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "tot"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Text_gtot_6
        '
        Me.Text_gtot_6.DecimalPlaces = 2
        Me.Text_gtot_6.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_6.Location = New System.Drawing.Point(240, 174)
        Me.Text_gtot_6.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_6.Name = "Text_gtot_6"
        Me.Text_gtot_6.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_6.TabIndex = 5
        Me.Text_gtot_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_6.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_1
        '
        Me.Label_gtot_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_1.Location = New System.Drawing.Point(23, 45)
        Me.Label_gtot_1.Name = "Label_gtot_1"
        Me.Label_gtot_1.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_1.TabIndex = 112
        Me.Label_gtot_1.Text = "Außenjalousie weiß (10°-Stellung)"
        Me.Label_gtot_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gtot_6
        '
        Me.Label_gtot_6.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_6.Location = New System.Drawing.Point(23, 175)
        Me.Label_gtot_6.Name = "Label_gtot_6"
        Me.Label_gtot_6.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_6.TabIndex = 125
        Me.Label_gtot_6.Text = "Vertikale Markise grau"
        Me.Label_gtot_6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_1
        '
        Me.Text_gtot_1.DecimalPlaces = 2
        Me.Text_gtot_1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_1.Location = New System.Drawing.Point(240, 44)
        Me.Text_gtot_1.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_1.Name = "Text_gtot_1"
        Me.Text_gtot_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_1.TabIndex = 0
        Me.Text_gtot_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_1.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Text_gtot_5
        '
        Me.Text_gtot_5.DecimalPlaces = 2
        Me.Text_gtot_5.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_5.Location = New System.Drawing.Point(240, 148)
        Me.Text_gtot_5.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_5.Name = "Text_gtot_5"
        Me.Text_gtot_5.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_5.TabIndex = 4
        Me.Text_gtot_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_5.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_5
        '
        Me.Label_gtot_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_5.Location = New System.Drawing.Point(23, 149)
        Me.Label_gtot_5.Name = "Label_gtot_5"
        Me.Label_gtot_5.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_5.TabIndex = 123
        Me.Label_gtot_5.Text = "Vertikale Markise weiß"
        Me.Label_gtot_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gtot_2
        '
        Me.Label_gtot_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_2.Location = New System.Drawing.Point(23, 71)
        Me.Label_gtot_2.Name = "Label_gtot_2"
        Me.Label_gtot_2.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_2.TabIndex = 117
        Me.Label_gtot_2.Text = "Außenjalousie dunkelgrau (10°-Stellung)"
        Me.Label_gtot_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_4
        '
        Me.Text_gtot_4.DecimalPlaces = 2
        Me.Text_gtot_4.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_4.Location = New System.Drawing.Point(240, 122)
        Me.Text_gtot_4.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_4.Name = "Text_gtot_4"
        Me.Text_gtot_4.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_4.TabIndex = 3
        Me.Text_gtot_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_4.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Text_gtot_2
        '
        Me.Text_gtot_2.DecimalPlaces = 2
        Me.Text_gtot_2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_2.Location = New System.Drawing.Point(240, 70)
        Me.Text_gtot_2.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_2.Name = "Text_gtot_2"
        Me.Text_gtot_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_2.TabIndex = 1
        Me.Text_gtot_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_2.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_4
        '
        Me.Label_gtot_4.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_4.Location = New System.Drawing.Point(23, 123)
        Me.Label_gtot_4.Name = "Label_gtot_4"
        Me.Label_gtot_4.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_4.TabIndex = 121
        Me.Label_gtot_4.Text = "Außenjalousie dunkelgrau (45°-Stellung)"
        Me.Label_gtot_4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gtot_3
        '
        Me.Label_gtot_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_3.Location = New System.Drawing.Point(23, 97)
        Me.Label_gtot_3.Name = "Label_gtot_3"
        Me.Label_gtot_3.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_3.TabIndex = 119
        Me.Label_gtot_3.Text = "Außenjalousie weiß (45°-Stellung)"
        Me.Label_gtot_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_3
        '
        Me.Text_gtot_3.DecimalPlaces = 2
        Me.Text_gtot_3.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_3.Location = New System.Drawing.Point(240, 96)
        Me.Text_gtot_3.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_gtot_3.Name = "Text_gtot_3"
        Me.Text_gtot_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_3.TabIndex = 2
        Me.Text_gtot_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_3.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Innenliegend)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(507, 335)
        '
        'Group_Innenliegend
        '
        Me.Group_Innenliegend.Controls.Add(Me.Label9)
        Me.Group_Innenliegend.Controls.Add(Me.Label4)
        Me.Group_Innenliegend.Controls.Add(Me.Label5)
        Me.Group_Innenliegend.Controls.Add(Me.Text_gtot_13)
        Me.Group_Innenliegend.Controls.Add(Me.Label_gtot_13)
        Me.Group_Innenliegend.Controls.Add(Me.Text_gtot_12)
        Me.Group_Innenliegend.Controls.Add(Me.Label_gtot_7)
        Me.Group_Innenliegend.Controls.Add(Me.Label_gtot_12)
        Me.Group_Innenliegend.Controls.Add(Me.Text_gtot_7)
        Me.Group_Innenliegend.Controls.Add(Me.Text_gtot_11)
        Me.Group_Innenliegend.Controls.Add(Me.Label_gtot_11)
        Me.Group_Innenliegend.Controls.Add(Me.Label_gtot_8)
        Me.Group_Innenliegend.Controls.Add(Me.Text_gtot_10)
        Me.Group_Innenliegend.Controls.Add(Me.Text_gtot_8)
        Me.Group_Innenliegend.Controls.Add(Me.Label_gtot_10)
        Me.Group_Innenliegend.Controls.Add(Me.Label_gtot_9)
        Me.Group_Innenliegend.Controls.Add(Me.Text_gtot_9)
        Me.Group_Innenliegend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Innenliegend.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Innenliegend.Location = New System.Drawing.Point(0, 0)
        Me.Group_Innenliegend.Name = "Group_Innenliegend"
        Me.Group_Innenliegend.Size = New System.Drawing.Size(507, 335)
        Me.Group_Innenliegend.TabIndex = 0
        Me.Group_Innenliegend.Text = "Innenliegende Sonnenschutzvorrichtung"
        Me.Group_Innenliegend.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(23, 307)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(456, 16)
        Me.Label9.TabIndex = 130
        Me.Label9.Text = "Berechnung von gtot nach DIN EN DIN EN 52022-1"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(262, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 16)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "g"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(266, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 129
        Me.Label5.Text = "tot"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Text_gtot_13
        '
        Me.Text_gtot_13.DecimalPlaces = 2
        Me.Text_gtot_13.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_13.Location = New System.Drawing.Point(240, 200)
        Me.Text_gtot_13.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_gtot_13.Name = "Text_gtot_13"
        Me.Text_gtot_13.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_13.TabIndex = 6
        Me.Text_gtot_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_13.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_13
        '
        Me.Label_gtot_13.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_13.Location = New System.Drawing.Point(23, 201)
        Me.Label_gtot_13.Name = "Label_gtot_13"
        Me.Label_gtot_13.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_13.TabIndex = 127
        Me.Label_gtot_13.Text = "Folie weiß"
        Me.Label_gtot_13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_12
        '
        Me.Text_gtot_12.DecimalPlaces = 2
        Me.Text_gtot_12.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_12.Location = New System.Drawing.Point(240, 174)
        Me.Text_gtot_12.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_gtot_12.Name = "Text_gtot_12"
        Me.Text_gtot_12.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_12.TabIndex = 5
        Me.Text_gtot_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_12.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_7
        '
        Me.Label_gtot_7.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_7.Location = New System.Drawing.Point(23, 45)
        Me.Label_gtot_7.Name = "Label_gtot_7"
        Me.Label_gtot_7.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_7.TabIndex = 112
        Me.Label_gtot_7.Text = "Innenjalousie weiß (10°-Stellung)"
        Me.Label_gtot_7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gtot_12
        '
        Me.Label_gtot_12.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_12.Location = New System.Drawing.Point(23, 175)
        Me.Label_gtot_12.Name = "Label_gtot_12"
        Me.Label_gtot_12.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_12.TabIndex = 125
        Me.Label_gtot_12.Text = "Textil-Rollo grau"
        Me.Label_gtot_12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_7
        '
        Me.Text_gtot_7.DecimalPlaces = 2
        Me.Text_gtot_7.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_7.Location = New System.Drawing.Point(240, 44)
        Me.Text_gtot_7.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_gtot_7.Name = "Text_gtot_7"
        Me.Text_gtot_7.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_7.TabIndex = 0
        Me.Text_gtot_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_7.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Text_gtot_11
        '
        Me.Text_gtot_11.DecimalPlaces = 2
        Me.Text_gtot_11.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_11.Location = New System.Drawing.Point(240, 148)
        Me.Text_gtot_11.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_gtot_11.Name = "Text_gtot_11"
        Me.Text_gtot_11.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_11.TabIndex = 4
        Me.Text_gtot_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_11.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_11
        '
        Me.Label_gtot_11.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_11.Location = New System.Drawing.Point(23, 149)
        Me.Label_gtot_11.Name = "Label_gtot_11"
        Me.Label_gtot_11.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_11.TabIndex = 123
        Me.Label_gtot_11.Text = "Textil-Rollo weiß"
        Me.Label_gtot_11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gtot_8
        '
        Me.Label_gtot_8.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_8.Location = New System.Drawing.Point(23, 71)
        Me.Label_gtot_8.Name = "Label_gtot_8"
        Me.Label_gtot_8.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_8.TabIndex = 117
        Me.Label_gtot_8.Text = "Innenjalousie hellgrau (10°-Stellung)"
        Me.Label_gtot_8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_10
        '
        Me.Text_gtot_10.DecimalPlaces = 2
        Me.Text_gtot_10.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_10.Location = New System.Drawing.Point(240, 122)
        Me.Text_gtot_10.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_gtot_10.Name = "Text_gtot_10"
        Me.Text_gtot_10.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_10.TabIndex = 3
        Me.Text_gtot_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_10.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Text_gtot_8
        '
        Me.Text_gtot_8.DecimalPlaces = 2
        Me.Text_gtot_8.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_8.Location = New System.Drawing.Point(240, 70)
        Me.Text_gtot_8.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_gtot_8.Name = "Text_gtot_8"
        Me.Text_gtot_8.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_8.TabIndex = 1
        Me.Text_gtot_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_8.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Label_gtot_10
        '
        Me.Label_gtot_10.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_10.Location = New System.Drawing.Point(23, 123)
        Me.Label_gtot_10.Name = "Label_gtot_10"
        Me.Label_gtot_10.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_10.TabIndex = 121
        Me.Label_gtot_10.Text = "Innenjalousie hellgrau (45°-Stellung)"
        Me.Label_gtot_10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gtot_9
        '
        Me.Label_gtot_9.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_gtot_9.Location = New System.Drawing.Point(23, 97)
        Me.Label_gtot_9.Name = "Label_gtot_9"
        Me.Label_gtot_9.Size = New System.Drawing.Size(211, 16)
        Me.Label_gtot_9.TabIndex = 119
        Me.Label_gtot_9.Text = "Innenjalousie weiß (45°-Stellung)"
        Me.Label_gtot_9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_9
        '
        Me.Text_gtot_9.DecimalPlaces = 2
        Me.Text_gtot_9.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_gtot_9.Location = New System.Drawing.Point(240, 96)
        Me.Text_gtot_9.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_gtot_9.Name = "Text_gtot_9"
        Me.Text_gtot_9.Size = New System.Drawing.Size(88, 20)
        Me.Text_gtot_9.TabIndex = 2
        Me.Text_gtot_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_gtot_9.Value = New Decimal(New Integer() {99, 0, 0, 131072})
        '
        'Group_Verglasung_Uebersicht
        '
        Me.Group_Verglasung_Uebersicht.Controls.Add(Me.ListView_Verglasung_Faktor)
        Me.Group_Verglasung_Uebersicht.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Verglasung_Uebersicht.Location = New System.Drawing.Point(12, 49)
        Me.Group_Verglasung_Uebersicht.Name = "Group_Verglasung_Uebersicht"
        Me.Group_Verglasung_Uebersicht.Size = New System.Drawing.Size(436, 378)
        Me.Group_Verglasung_Uebersicht.TabIndex = 0
        Me.Group_Verglasung_Uebersicht.Text = "Übersicht Verglasung"
        Me.Group_Verglasung_Uebersicht.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ListView_Verglasung_Faktor
        '
        Me.ListView_Verglasung_Faktor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Verglasung_Faktor.FullRowSelect = True
        Me.ListView_Verglasung_Faktor.HideSelection = False
        Me.ListView_Verglasung_Faktor.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Verglasung_Faktor.MultiSelect = False
        Me.ListView_Verglasung_Faktor.Name = "ListView_Verglasung_Faktor"
        Me.ListView_Verglasung_Faktor.Size = New System.Drawing.Size(424, 348)
        Me.ListView_Verglasung_Faktor.TabIndex = 0
        Me.ListView_Verglasung_Faktor.UseCompatibleStateImageBehavior = False
        Me.ListView_Verglasung_Faktor.View = System.Windows.Forms.View.Details
        '
        'Button_DIN
        '
        Me.Button_DIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_DIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_DIN.Location = New System.Drawing.Point(523, 12)
        Me.Button_DIN.Name = "Button_DIN"
        Me.Button_DIN.Size = New System.Drawing.Size(110, 31)
        Me.Button_DIN.TabIndex = 3
        Me.Button_DIN.Text = "DIN Werte"
        Me.Button_DIN.UseVisualStyleBackColor = True
        '
        'Button_Standard
        '
        Me.Button_Standard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Standard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Standard.Location = New System.Drawing.Point(383, 12)
        Me.Button_Standard.Name = "Button_Standard"
        Me.Button_Standard.Size = New System.Drawing.Size(134, 31)
        Me.Button_Standard.TabIndex = 2
        Me.Button_Standard.Text = "Als Standard sichern"
        Me.Button_Standard.UseVisualStyleBackColor = True
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(755, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 5
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(639, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 4
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Tab_Sonnenschutz
        '
        Me.Tab_Sonnenschutz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Sonnenschutz.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab_Sonnenschutz.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.Tab_Sonnenschutz.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.Tab_Sonnenschutz.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab_Sonnenschutz.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab_Sonnenschutz.Controls.Add(Me.UltraTabPageControl3)
        Me.Tab_Sonnenschutz.Location = New System.Drawing.Point(454, 49)
        Me.Tab_Sonnenschutz.Name = "Tab_Sonnenschutz"
        Me.Tab_Sonnenschutz.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab_Sonnenschutz.Size = New System.Drawing.Size(411, 378)
        Me.Tab_Sonnenschutz.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Me.Tab_Sonnenschutz.TabIndex = 5
        Me.Tab_Sonnenschutz.TabPageMargins.Bottom = 10
        Me.Tab_Sonnenschutz.TabPageMargins.Left = 10
        Me.Tab_Sonnenschutz.TabPageMargins.Right = 10
        Me.Tab_Sonnenschutz.TabPageMargins.Top = 10
        UltraTab1.Key = "Allgemein"
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "Allgemein"
        UltraTab2.Key = "Aussenliegende"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Außenliegende Sonnenschutzvorrichtung"
        UltraTab3.Key = "Innenliegende"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Innenliegende Sonnenschutzvorrichtung"
        Me.Tab_Sonnenschutz.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.Tab_Sonnenschutz.TabStop = False
        Me.Tab_Sonnenschutz.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2010
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(387, 335)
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
        'Form_Allgemeines_Verglasung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(877, 462)
        Me.Controls.Add(Me.Button_DIN)
        Me.Controls.Add(Me.Button_Standard)
        Me.Controls.Add(Me.Tab_Sonnenschutz)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Group_Verglasung_Uebersicht)
        Me.Name = "Form_Allgemeines_Verglasung"
        Me.Text = "Form_Allgemeines_Verglasung"
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Group_Verglasung_Detail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Verglasung_Detail.ResumeLayout(False)
        Me.Group_Verglasung_Detail.PerformLayout()
        CType(Me.Text_Teta_e, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Teta_D65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_GWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_Aussenliegend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Aussenliegend.ResumeLayout(False)
        CType(Me.Text_gtot_17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Innenliegend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Innenliegend.ResumeLayout(False)
        CType(Me.Text_gtot_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_gtot_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Verglasung_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Verglasung_Uebersicht.ResumeLayout(False)
        CType(Me.Tab_Sonnenschutz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Sonnenschutz.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_Verglasung_Uebersicht As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Verglasung_Faktor As System.Windows.Forms.ListView
    Friend WithEvents Button_DIN As System.Windows.Forms.Button
    Friend WithEvents Button_Standard As System.Windows.Forms.Button
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
	Friend WithEvents Group_Verglasung_Detail As Infragistics.Win.Misc.UltraGroupBox
	Friend WithEvents Text_Teta_D65 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_Teta_D65 As System.Windows.Forms.Label
	Friend WithEvents Text_GWert As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_GWert As System.Windows.Forms.Label
	Friend WithEvents Text_Name As System.Windows.Forms.TextBox
	Friend WithEvents Text_UWert As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_UWert As System.Windows.Forms.Label
	Friend WithEvents Label_Name As System.Windows.Forms.Label
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_1 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_1 As System.Windows.Forms.Label
	Friend WithEvents Text_Teta_e As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_6 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_6 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_5 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_5 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_4 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_4 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_3 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_3 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_2 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_2 As System.Windows.Forms.Label
	Friend WithEvents Tab_Sonnenschutz As Infragistics.Win.UltraWinTabControl.UltraTabControl
	Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
	Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
	Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
	Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
	Friend WithEvents Group_Innenliegend As Infragistics.Win.Misc.UltraGroupBox
	Friend WithEvents Text_gtot_13 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_13 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_12 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_7 As System.Windows.Forms.Label
	Friend WithEvents Label_gtot_12 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_7 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Text_gtot_11 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_11 As System.Windows.Forms.Label
	Friend WithEvents Label_gtot_8 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_10 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Text_gtot_8 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_10 As System.Windows.Forms.Label
	Friend WithEvents Label_gtot_9 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_9 As System.Windows.Forms.NumericUpDown
	Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
	Friend WithEvents Group_Aussenliegend As Infragistics.Win.Misc.UltraGroupBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_17 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_17 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_16 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_16 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_15 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label_gtot_15 As System.Windows.Forms.Label
	Friend WithEvents Label_gtot_14 As System.Windows.Forms.Label
	Friend WithEvents Text_gtot_14 As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Auswahl_Glastyp As System.Windows.Forms.ComboBox
	Friend WithEvents Check_Sonnenschutzverglasung As System.Windows.Forms.CheckBox

End Class
