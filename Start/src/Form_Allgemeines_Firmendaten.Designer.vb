<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Firmendaten
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Text_Zugangskennung = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Text_Passwort = New System.Windows.Forms.TextBox
        Me.Group_Firmendaten = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_F_Name_3 = New System.Windows.Forms.Label
        Me.Text_Name_3 = New System.Windows.Forms.TextBox
        Me.Text_Buerozeile = New System.Windows.Forms.TextBox
        Me.Label_Buerozeile = New System.Windows.Forms.Label
        Me.Text_Bafa = New System.Windows.Forms.TextBox
        Me.Label_Bafa = New System.Windows.Forms.Label
        Me.Text_dena = New System.Windows.Forms.TextBox
        Me.Label_dena = New System.Windows.Forms.Label
        Me.Text_EMail = New System.Windows.Forms.TextBox
        Me.Label_F_EMail = New System.Windows.Forms.Label
        Me.Text_PLZ = New System.Windows.Forms.TextBox
        Me.Label_F_Strasse = New System.Windows.Forms.Label
        Me.Label_F_PLZ = New System.Windows.Forms.Label
        Me.Text_Strasse = New System.Windows.Forms.TextBox
        Me.Text_Ort = New System.Windows.Forms.TextBox
        Me.Label_F_Ort = New System.Windows.Forms.Label
        Me.Label_F_Name_1 = New System.Windows.Forms.Label
        Me.Text_Name_1 = New System.Windows.Forms.TextBox
        Me.Text_Telefon = New System.Windows.Forms.TextBox
        Me.Label_F_Name_2 = New System.Windows.Forms.Label
        Me.Label_F_Telefon = New System.Windows.Forms.Label
        Me.Text_Name_2 = New System.Windows.Forms.TextBox
        Me.Text_Fax = New System.Windows.Forms.TextBox
        Me.Label_F_Fax = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Arbeitsverzeichnisse = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_Anlagentechnik_Speichern = New System.Windows.Forms.TextBox
        Me.Label_Speichern_3 = New System.Windows.Forms.Label
        Me.Text_Anlagentechnik_Laden = New System.Windows.Forms.TextBox
        Me.Label_Laden_3 = New System.Windows.Forms.Label
        Me.Label_Speichern_1 = New System.Windows.Forms.Label
        Me.Label_Bauteilaufbau = New System.Windows.Forms.Label
        Me.Text_Projekt_Speichern = New System.Windows.Forms.TextBox
        Me.Text_Bauteilaufbau_Laden = New System.Windows.Forms.TextBox
        Me.Label_Laden_2 = New System.Windows.Forms.Label
        Me.Label_Projekt = New System.Windows.Forms.Label
        Me.Text_Bauteilaufbau_Speichern = New System.Windows.Forms.TextBox
        Me.Label_Laden_1 = New System.Windows.Forms.Label
        Me.Label_Speichern_2 = New System.Windows.Forms.Label
        Me.Text_Projekt_Laden = New System.Windows.Forms.TextBox
        Me.Label_Anlagentechnik = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Button_Laden = New System.Windows.Forms.Button
        Me.Button_Sichern = New System.Windows.Forms.Button
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.Group_Firmendaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Firmendaten.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Arbeitsverzeichnisse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Arbeitsverzeichnisse.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Firmendaten)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(691, 435)
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox1.Controls.Add(Me.Label10)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Zugangskennung)
        Me.UltraGroupBox1.Controls.Add(Me.Label11)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Passwort)
        Me.UltraGroupBox1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 350)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(691, 85)
        Me.UltraGroupBox1.TabIndex = 1
        Me.UltraGroupBox1.Text = "Zugangsdaten DIBt Portal"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(22, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 16)
        Me.Label10.TabIndex = 174
        Me.Label10.Text = "Zugangskennung"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Zugangskennung
        '
        Me.Text_Zugangskennung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Zugangskennung.Location = New System.Drawing.Point(154, 27)
        Me.Text_Zugangskennung.Name = "Text_Zugangskennung"
        Me.Text_Zugangskennung.Size = New System.Drawing.Size(340, 20)
        Me.Text_Zugangskennung.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(22, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 16)
        Me.Label11.TabIndex = 175
        Me.Label11.Text = "Passwort"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Passwort
        '
        Me.Text_Passwort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Passwort.Location = New System.Drawing.Point(154, 53)
        Me.Text_Passwort.Name = "Text_Passwort"
        Me.Text_Passwort.Size = New System.Drawing.Size(340, 20)
        Me.Text_Passwort.TabIndex = 1
        '
        'Group_Firmendaten
        '
        Me.Group_Firmendaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Name_3)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Name_3)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Buerozeile)
        Me.Group_Firmendaten.Controls.Add(Me.Label_Buerozeile)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Bafa)
        Me.Group_Firmendaten.Controls.Add(Me.Label_Bafa)
        Me.Group_Firmendaten.Controls.Add(Me.Text_dena)
        Me.Group_Firmendaten.Controls.Add(Me.Label_dena)
        Me.Group_Firmendaten.Controls.Add(Me.Text_EMail)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_EMail)
        Me.Group_Firmendaten.Controls.Add(Me.Text_PLZ)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Strasse)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_PLZ)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Strasse)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Ort)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Ort)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Name_1)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Name_1)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Telefon)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Name_2)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Telefon)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Name_2)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Fax)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Fax)
        Me.Group_Firmendaten.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Firmendaten.Location = New System.Drawing.Point(0, 0)
        Me.Group_Firmendaten.Name = "Group_Firmendaten"
        Me.Group_Firmendaten.Size = New System.Drawing.Size(691, 344)
        Me.Group_Firmendaten.TabIndex = 0
        Me.Group_Firmendaten.Text = "Firmendaten"
        Me.Group_Firmendaten.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_F_Name_3
        '
        Me.Label_F_Name_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Name_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Name_3.Location = New System.Drawing.Point(22, 80)
        Me.Label_F_Name_3.Name = "Label_F_Name_3"
        Me.Label_F_Name_3.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_3.TabIndex = 189
        Me.Label_F_Name_3.Text = "Name"
        Me.Label_F_Name_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Name_3
        '
        Me.Text_Name_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Name_3.Location = New System.Drawing.Point(154, 79)
        Me.Text_Name_3.Name = "Text_Name_3"
        Me.Text_Name_3.Size = New System.Drawing.Size(340, 20)
        Me.Text_Name_3.TabIndex = 2
        '
        'Text_Buerozeile
        '
        Me.Text_Buerozeile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Buerozeile.Location = New System.Drawing.Point(154, 313)
        Me.Text_Buerozeile.Name = "Text_Buerozeile"
        Me.Text_Buerozeile.Size = New System.Drawing.Size(522, 20)
        Me.Text_Buerozeile.TabIndex = 11
        '
        'Label_Buerozeile
        '
        Me.Label_Buerozeile.BackColor = System.Drawing.Color.Transparent
        Me.Label_Buerozeile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Buerozeile.Location = New System.Drawing.Point(22, 314)
        Me.Label_Buerozeile.Name = "Label_Buerozeile"
        Me.Label_Buerozeile.Size = New System.Drawing.Size(126, 16)
        Me.Label_Buerozeile.TabIndex = 187
        Me.Label_Buerozeile.Text = "Bürozeile"
        Me.Label_Buerozeile.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bafa
        '
        Me.Text_Bafa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bafa.Location = New System.Drawing.Point(154, 287)
        Me.Text_Bafa.Name = "Text_Bafa"
        Me.Text_Bafa.Size = New System.Drawing.Size(340, 20)
        Me.Text_Bafa.TabIndex = 10
        '
        'Label_Bafa
        '
        Me.Label_Bafa.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bafa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bafa.Location = New System.Drawing.Point(22, 288)
        Me.Label_Bafa.Name = "Label_Bafa"
        Me.Label_Bafa.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bafa.TabIndex = 185
        Me.Label_Bafa.Text = "Bafa Ausstellernummer"
        Me.Label_Bafa.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_dena
        '
        Me.Text_dena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_dena.Location = New System.Drawing.Point(154, 261)
        Me.Text_dena.Name = "Text_dena"
        Me.Text_dena.Size = New System.Drawing.Size(340, 20)
        Me.Text_dena.TabIndex = 9
        '
        'Label_dena
        '
        Me.Label_dena.BackColor = System.Drawing.Color.Transparent
        Me.Label_dena.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_dena.Location = New System.Drawing.Point(22, 262)
        Me.Label_dena.Name = "Label_dena"
        Me.Label_dena.Size = New System.Drawing.Size(126, 16)
        Me.Label_dena.TabIndex = 183
        Me.Label_dena.Text = "dena Ausstellernummer"
        Me.Label_dena.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_EMail
        '
        Me.Text_EMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_EMail.Location = New System.Drawing.Point(154, 235)
        Me.Text_EMail.Name = "Text_EMail"
        Me.Text_EMail.Size = New System.Drawing.Size(340, 20)
        Me.Text_EMail.TabIndex = 8
        '
        'Label_F_EMail
        '
        Me.Label_F_EMail.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_EMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_EMail.Location = New System.Drawing.Point(22, 236)
        Me.Label_F_EMail.Name = "Label_F_EMail"
        Me.Label_F_EMail.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_EMail.TabIndex = 181
        Me.Label_F_EMail.Text = "E-Mail"
        Me.Label_F_EMail.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PLZ
        '
        Me.Text_PLZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_PLZ.Location = New System.Drawing.Point(154, 131)
        Me.Text_PLZ.Name = "Text_PLZ"
        Me.Text_PLZ.Size = New System.Drawing.Size(340, 20)
        Me.Text_PLZ.TabIndex = 4
        '
        'Label_F_Strasse
        '
        Me.Label_F_Strasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Strasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Strasse.Location = New System.Drawing.Point(22, 106)
        Me.Label_F_Strasse.Name = "Label_F_Strasse"
        Me.Label_F_Strasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Strasse.TabIndex = 178
        Me.Label_F_Strasse.Text = "Straße"
        Me.Label_F_Strasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_F_PLZ
        '
        Me.Label_F_PLZ.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_PLZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_PLZ.Location = New System.Drawing.Point(22, 132)
        Me.Label_F_PLZ.Name = "Label_F_PLZ"
        Me.Label_F_PLZ.Size = New System.Drawing.Size(121, 16)
        Me.Label_F_PLZ.TabIndex = 180
        Me.Label_F_PLZ.Text = "PLZ"
        Me.Label_F_PLZ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Strasse
        '
        Me.Text_Strasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Strasse.Location = New System.Drawing.Point(154, 105)
        Me.Text_Strasse.Name = "Text_Strasse"
        Me.Text_Strasse.Size = New System.Drawing.Size(340, 20)
        Me.Text_Strasse.TabIndex = 3
        '
        'Text_Ort
        '
        Me.Text_Ort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Ort.Location = New System.Drawing.Point(154, 157)
        Me.Text_Ort.Name = "Text_Ort"
        Me.Text_Ort.Size = New System.Drawing.Size(340, 20)
        Me.Text_Ort.TabIndex = 5
        '
        'Label_F_Ort
        '
        Me.Label_F_Ort.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Ort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Ort.Location = New System.Drawing.Point(22, 158)
        Me.Label_F_Ort.Name = "Label_F_Ort"
        Me.Label_F_Ort.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Ort.TabIndex = 179
        Me.Label_F_Ort.Text = "Ort"
        Me.Label_F_Ort.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_F_Name_1
        '
        Me.Label_F_Name_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Name_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Name_1.Location = New System.Drawing.Point(22, 28)
        Me.Label_F_Name_1.Name = "Label_F_Name_1"
        Me.Label_F_Name_1.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_1.TabIndex = 174
        Me.Label_F_Name_1.Text = "Firma/Büro"
        Me.Label_F_Name_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Name_1
        '
        Me.Text_Name_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Name_1.Location = New System.Drawing.Point(154, 27)
        Me.Text_Name_1.Name = "Text_Name_1"
        Me.Text_Name_1.Size = New System.Drawing.Size(340, 20)
        Me.Text_Name_1.TabIndex = 0
        '
        'Text_Telefon
        '
        Me.Text_Telefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Telefon.Location = New System.Drawing.Point(154, 183)
        Me.Text_Telefon.Name = "Text_Telefon"
        Me.Text_Telefon.Size = New System.Drawing.Size(340, 20)
        Me.Text_Telefon.TabIndex = 6
        '
        'Label_F_Name_2
        '
        Me.Label_F_Name_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Name_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Name_2.Location = New System.Drawing.Point(22, 54)
        Me.Label_F_Name_2.Name = "Label_F_Name_2"
        Me.Label_F_Name_2.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_2.TabIndex = 175
        Me.Label_F_Name_2.Text = "Vorname"
        Me.Label_F_Name_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_F_Telefon
        '
        Me.Label_F_Telefon.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Telefon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Telefon.Location = New System.Drawing.Point(22, 184)
        Me.Label_F_Telefon.Name = "Label_F_Telefon"
        Me.Label_F_Telefon.Size = New System.Drawing.Size(121, 16)
        Me.Label_F_Telefon.TabIndex = 177
        Me.Label_F_Telefon.Text = "Telefon"
        Me.Label_F_Telefon.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Name_2
        '
        Me.Text_Name_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Name_2.Location = New System.Drawing.Point(154, 53)
        Me.Text_Name_2.Name = "Text_Name_2"
        Me.Text_Name_2.Size = New System.Drawing.Size(340, 20)
        Me.Text_Name_2.TabIndex = 1
        '
        'Text_Fax
        '
        Me.Text_Fax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Fax.Location = New System.Drawing.Point(154, 209)
        Me.Text_Fax.Name = "Text_Fax"
        Me.Text_Fax.Size = New System.Drawing.Size(340, 20)
        Me.Text_Fax.TabIndex = 7
        '
        'Label_F_Fax
        '
        Me.Label_F_Fax.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Fax.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Fax.Location = New System.Drawing.Point(22, 210)
        Me.Label_F_Fax.Name = "Label_F_Fax"
        Me.Label_F_Fax.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Fax.TabIndex = 176
        Me.Label_F_Fax.Text = "Fax"
        Me.Label_F_Fax.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Arbeitsverzeichnisse)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(691, 435)
        '
        'Group_Arbeitsverzeichnisse
        '
        Me.Group_Arbeitsverzeichnisse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Text_Anlagentechnik_Speichern)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Label_Speichern_3)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Text_Anlagentechnik_Laden)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Label_Laden_3)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Label_Speichern_1)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Label_Bauteilaufbau)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Text_Projekt_Speichern)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Text_Bauteilaufbau_Laden)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Label_Laden_2)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Label_Projekt)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Text_Bauteilaufbau_Speichern)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Label_Laden_1)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Label_Speichern_2)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Text_Projekt_Laden)
        Me.Group_Arbeitsverzeichnisse.Controls.Add(Me.Label_Anlagentechnik)
        Me.Group_Arbeitsverzeichnisse.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Arbeitsverzeichnisse.Location = New System.Drawing.Point(0, 0)
        Me.Group_Arbeitsverzeichnisse.Name = "Group_Arbeitsverzeichnisse"
        Me.Group_Arbeitsverzeichnisse.Size = New System.Drawing.Size(691, 435)
        Me.Group_Arbeitsverzeichnisse.TabIndex = 0
        Me.Group_Arbeitsverzeichnisse.Text = "Arbeitsverzeichnisse"
        Me.Group_Arbeitsverzeichnisse.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Anlagentechnik_Speichern
        '
        Me.Text_Anlagentechnik_Speichern.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Anlagentechnik_Speichern.Location = New System.Drawing.Point(154, 235)
        Me.Text_Anlagentechnik_Speichern.Name = "Text_Anlagentechnik_Speichern"
        Me.Text_Anlagentechnik_Speichern.Size = New System.Drawing.Size(518, 20)
        Me.Text_Anlagentechnik_Speichern.TabIndex = 5
        '
        'Label_Speichern_3
        '
        Me.Label_Speichern_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speichern_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Speichern_3.Location = New System.Drawing.Point(35, 236)
        Me.Label_Speichern_3.Name = "Label_Speichern_3"
        Me.Label_Speichern_3.Size = New System.Drawing.Size(113, 16)
        Me.Label_Speichern_3.TabIndex = 183
        Me.Label_Speichern_3.Text = "Speichern"
        Me.Label_Speichern_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anlagentechnik_Laden
        '
        Me.Text_Anlagentechnik_Laden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Anlagentechnik_Laden.Location = New System.Drawing.Point(154, 209)
        Me.Text_Anlagentechnik_Laden.Name = "Text_Anlagentechnik_Laden"
        Me.Text_Anlagentechnik_Laden.Size = New System.Drawing.Size(518, 20)
        Me.Text_Anlagentechnik_Laden.TabIndex = 4
        '
        'Label_Laden_3
        '
        Me.Label_Laden_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Laden_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Laden_3.Location = New System.Drawing.Point(35, 210)
        Me.Label_Laden_3.Name = "Label_Laden_3"
        Me.Label_Laden_3.Size = New System.Drawing.Size(113, 16)
        Me.Label_Laden_3.TabIndex = 181
        Me.Label_Laden_3.Text = "Laden"
        Me.Label_Laden_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Speichern_1
        '
        Me.Label_Speichern_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speichern_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Speichern_1.Location = New System.Drawing.Point(35, 80)
        Me.Label_Speichern_1.Name = "Label_Speichern_1"
        Me.Label_Speichern_1.Size = New System.Drawing.Size(113, 16)
        Me.Label_Speichern_1.TabIndex = 178
        Me.Label_Speichern_1.Text = "Speichern"
        Me.Label_Speichern_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Bauteilaufbau
        '
        Me.Label_Bauteilaufbau.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteilaufbau.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Bauteilaufbau.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauteilaufbau.Location = New System.Drawing.Point(22, 106)
        Me.Label_Bauteilaufbau.Name = "Label_Bauteilaufbau"
        Me.Label_Bauteilaufbau.Size = New System.Drawing.Size(121, 16)
        Me.Label_Bauteilaufbau.TabIndex = 180
        Me.Label_Bauteilaufbau.Text = "Bauteilaufbau"
        Me.Label_Bauteilaufbau.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Projekt_Speichern
        '
        Me.Text_Projekt_Speichern.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Projekt_Speichern.Location = New System.Drawing.Point(154, 79)
        Me.Text_Projekt_Speichern.Name = "Text_Projekt_Speichern"
        Me.Text_Projekt_Speichern.Size = New System.Drawing.Size(518, 20)
        Me.Text_Projekt_Speichern.TabIndex = 1
        '
        'Text_Bauteilaufbau_Laden
        '
        Me.Text_Bauteilaufbau_Laden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bauteilaufbau_Laden.Location = New System.Drawing.Point(154, 131)
        Me.Text_Bauteilaufbau_Laden.Name = "Text_Bauteilaufbau_Laden"
        Me.Text_Bauteilaufbau_Laden.Size = New System.Drawing.Size(518, 20)
        Me.Text_Bauteilaufbau_Laden.TabIndex = 2
        '
        'Label_Laden_2
        '
        Me.Label_Laden_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Laden_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Laden_2.Location = New System.Drawing.Point(35, 132)
        Me.Label_Laden_2.Name = "Label_Laden_2"
        Me.Label_Laden_2.Size = New System.Drawing.Size(113, 16)
        Me.Label_Laden_2.TabIndex = 179
        Me.Label_Laden_2.Text = "Laden"
        Me.Label_Laden_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Projekt
        '
        Me.Label_Projekt.BackColor = System.Drawing.Color.Transparent
        Me.Label_Projekt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Projekt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Projekt.Location = New System.Drawing.Point(22, 28)
        Me.Label_Projekt.Name = "Label_Projekt"
        Me.Label_Projekt.Size = New System.Drawing.Size(126, 16)
        Me.Label_Projekt.TabIndex = 174
        Me.Label_Projekt.Text = "Projekt"
        Me.Label_Projekt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauteilaufbau_Speichern
        '
        Me.Text_Bauteilaufbau_Speichern.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bauteilaufbau_Speichern.Location = New System.Drawing.Point(154, 157)
        Me.Text_Bauteilaufbau_Speichern.Name = "Text_Bauteilaufbau_Speichern"
        Me.Text_Bauteilaufbau_Speichern.Size = New System.Drawing.Size(518, 20)
        Me.Text_Bauteilaufbau_Speichern.TabIndex = 3
        '
        'Label_Laden_1
        '
        Me.Label_Laden_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Laden_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Laden_1.Location = New System.Drawing.Point(35, 54)
        Me.Label_Laden_1.Name = "Label_Laden_1"
        Me.Label_Laden_1.Size = New System.Drawing.Size(113, 16)
        Me.Label_Laden_1.TabIndex = 175
        Me.Label_Laden_1.Text = "Laden"
        Me.Label_Laden_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Speichern_2
        '
        Me.Label_Speichern_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speichern_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Speichern_2.Location = New System.Drawing.Point(35, 158)
        Me.Label_Speichern_2.Name = "Label_Speichern_2"
        Me.Label_Speichern_2.Size = New System.Drawing.Size(113, 16)
        Me.Label_Speichern_2.TabIndex = 177
        Me.Label_Speichern_2.Text = "Speichern"
        Me.Label_Speichern_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Projekt_Laden
        '
        Me.Text_Projekt_Laden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Projekt_Laden.Location = New System.Drawing.Point(154, 53)
        Me.Text_Projekt_Laden.Name = "Text_Projekt_Laden"
        Me.Text_Projekt_Laden.Size = New System.Drawing.Size(518, 20)
        Me.Text_Projekt_Laden.TabIndex = 0
        '
        'Label_Anlagentechnik
        '
        Me.Label_Anlagentechnik.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagentechnik.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anlagentechnik.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlagentechnik.Location = New System.Drawing.Point(22, 184)
        Me.Label_Anlagentechnik.Name = "Label_Anlagentechnik"
        Me.Label_Anlagentechnik.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlagentechnik.TabIndex = 176
        Me.Label_Anlagentechnik.Text = "Anlagentechnik"
        Me.Label_Anlagentechnik.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(647, 316)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(647, 316)
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.TabControl.Location = New System.Drawing.Point(12, 49)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabControl.Size = New System.Drawing.Size(713, 478)
        Me.TabControl.TabIndex = 0
        Me.TabControl.TabPageMargins.Bottom = 10
        Me.TabControl.TabPageMargins.Left = 10
        Me.TabControl.TabPageMargins.Right = 10
        Me.TabControl.TabPageMargins.Top = 10
        UltraTab4.TabPage = Me.UltraTabPageControl1
        UltraTab4.Text = "Firmendaten"
        UltraTab5.TabPage = Me.UltraTabPageControl4
        UltraTab5.Text = "Arbeitsverzeichnisse"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab4, UltraTab5})
        Me.TabControl.TabStop = False
        Me.TabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(691, 435)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(619, 8)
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
        Me.Button_Abbrechen.Location = New System.Drawing.Point(503, 8)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.Office2007
        Me.UltraToolTipManager1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'Button_Laden
        '
        Me.Button_Laden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Laden.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Laden.Location = New System.Drawing.Point(138, 8)
        Me.Button_Laden.Name = "Button_Laden"
        Me.Button_Laden.Size = New System.Drawing.Size(120, 31)
        Me.Button_Laden.TabIndex = 4
        Me.Button_Laden.Text = "Standard laden"
        Me.Button_Laden.UseVisualStyleBackColor = True
        '
        'Button_Sichern
        '
        Me.Button_Sichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Sichern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Sichern.Location = New System.Drawing.Point(12, 8)
        Me.Button_Sichern.Name = "Button_Sichern"
        Me.Button_Sichern.Size = New System.Drawing.Size(120, 31)
        Me.Button_Sichern.TabIndex = 3
        Me.Button_Sichern.Text = "Als Standard sichern"
        Me.Button_Sichern.UseVisualStyleBackColor = True
        '
        'Form_Allgemeines_Firmendaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(737, 546)
        Me.Controls.Add(Me.Button_Laden)
        Me.Controls.Add(Me.Button_Sichern)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_Allgemeines_Firmendaten"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Form_Firmendaten"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.Group_Firmendaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Firmendaten.ResumeLayout(False)
        Me.Group_Firmendaten.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Arbeitsverzeichnisse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Arbeitsverzeichnisse.ResumeLayout(False)
        Me.Group_Arbeitsverzeichnisse.PerformLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Firmendaten As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Text_EMail As System.Windows.Forms.TextBox
    Friend WithEvents Label_F_EMail As System.Windows.Forms.Label
    Friend WithEvents Text_PLZ As System.Windows.Forms.TextBox
    Friend WithEvents Label_F_Strasse As System.Windows.Forms.Label
    Friend WithEvents Label_F_PLZ As System.Windows.Forms.Label
    Friend WithEvents Text_Strasse As System.Windows.Forms.TextBox
    Friend WithEvents Text_Ort As System.Windows.Forms.TextBox
    Friend WithEvents Label_F_Ort As System.Windows.Forms.Label
    Friend WithEvents Label_F_Name_1 As System.Windows.Forms.Label
    Friend WithEvents Text_Name_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Telefon As System.Windows.Forms.TextBox
    Friend WithEvents Label_F_Name_2 As System.Windows.Forms.Label
    Friend WithEvents Label_F_Telefon As System.Windows.Forms.Label
    Friend WithEvents Text_Name_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Fax As System.Windows.Forms.TextBox
    Friend WithEvents Label_F_Fax As System.Windows.Forms.Label
    Friend WithEvents Text_Buerozeile As System.Windows.Forms.TextBox
    Friend WithEvents Label_Buerozeile As System.Windows.Forms.Label
    Friend WithEvents Text_Bafa As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bafa As System.Windows.Forms.Label
    Friend WithEvents Text_dena As System.Windows.Forms.TextBox
    Friend WithEvents Label_dena As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Arbeitsverzeichnisse As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Anlagentechnik_Speichern As System.Windows.Forms.TextBox
    Friend WithEvents Label_Speichern_3 As System.Windows.Forms.Label
    Friend WithEvents Text_Anlagentechnik_Laden As System.Windows.Forms.TextBox
    Friend WithEvents Label_Laden_3 As System.Windows.Forms.Label
    Friend WithEvents Label_Speichern_1 As System.Windows.Forms.Label
    Friend WithEvents Label_Bauteilaufbau As System.Windows.Forms.Label
    Friend WithEvents Text_Projekt_Speichern As System.Windows.Forms.TextBox
    Friend WithEvents Text_Bauteilaufbau_Laden As System.Windows.Forms.TextBox
    Friend WithEvents Label_Laden_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Projekt As System.Windows.Forms.Label
    Friend WithEvents Text_Bauteilaufbau_Speichern As System.Windows.Forms.TextBox
    Friend WithEvents Label_Laden_1 As System.Windows.Forms.Label
    Friend WithEvents Label_Speichern_2 As System.Windows.Forms.Label
    Friend WithEvents Text_Projekt_Laden As System.Windows.Forms.TextBox
    Friend WithEvents Label_Anlagentechnik As System.Windows.Forms.Label
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Text_Zugangskennung As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text_Passwort As System.Windows.Forms.TextBox
    Friend WithEvents Label_F_Name_3 As System.Windows.Forms.Label
    Friend WithEvents Text_Name_3 As System.Windows.Forms.TextBox
    Friend WithEvents Button_Laden As System.Windows.Forms.Button
    Friend WithEvents Button_Sichern As System.Windows.Forms.Button
End Class
