' Edits one lighting-system record in VB_Beleuchtung, chosen by the number passed to the
' constructor. The constructor styles the controls, fills each combo box with translated captions,
' and attaches a numeric code to each entry through SetItemData. Load copies the record into the
' controls by finding the entry whose code matches the stored value, and OK writes the values back
' the same way. OK and Cancel set Sofortbeenden before closing so that OnClosing skips its
' confirmation prompt. Change handlers keep the enabled fields and the area shares consistent
' while the user edits.
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Anlage_Beleuchtung_Detail

#Region "Globale Variablen"

    ''' <summary>
    ''' Index into VB_Beleuchtung. It is set once in the constructor and read by Load and by the OK
    ''' handler, so both always work on the same record.
    ''' </summary>
    Private VB_Nummer_Anlage As Single
    ''' <summary>
    ''' Acts as a close flag: 0 makes OnClosing ask for confirmation, and 1 lets the form close
    ''' silently. Only OK and Cancel set it to 1, just before calling Close.
    ''' </summary>
    Private Sofortbeenden As Single = 0

#End Region

#Region "Initialisieren"

    Public Sub New(Nummer_Anlage As Single)
        ' InitializeComponent must run before anything below, because every styled, filled or
        ' captioned control is created there.
        MyBase.New()
        InitializeComponent()

        ' Hintergrundfarbe formularabhängig
        Call Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)

        ' Layout der Buttonbar und Tabs abhängig der Optik
        Call Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Call Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl1)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Kunstlicht)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Bereich_1)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Bereich_2)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Bereich_3)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Referenzanlage)

        VB_Nummer_Anlage = Nummer_Anlage

        '####################################################################################
        ' Sprache Form
        '####################################################################################
        ' Sprache ComboBox: Berechnungsart:
        Auswahl_Art_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Art_Berechnung_1))
        ' SetItemData links a list position to the code that is stored in the record. Here
        ' position 0 carries code 0 and position 1 carries code 2, so the codes do not follow the
        ' positions. Choosing the second entry stores 2, and code 1 cannot be selected in this
        ' list.
        SetItemData(Auswahl_Art_Berechnung, 0, 0)
        Auswahl_Art_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Art_Berechnung_3))
        SetItemData(Auswahl_Art_Berechnung, 1, 2)

        ' Sprache ComboBox: Kontrollsystem:
        Auswahl_Kontrollsystem.Items.Add(MySprache(My.Settings.Beschriftung_Art_Kontrollsystem_1))
        ' For the control-system list, each code equals its position (0, 1, 2).
        SetItemData(Auswahl_Kontrollsystem, 0, 0)
        Auswahl_Kontrollsystem.Items.Add(MySprache(My.Settings.Beschriftung_Art_Kontrollsystem_2))
        SetItemData(Auswahl_Kontrollsystem, 1, 1)
        Auswahl_Kontrollsystem.Items.Add(MySprache(My.Settings.Beschriftung_Art_Kontrollsystem_3))
        SetItemData(Auswahl_Kontrollsystem, 2, 2)

        'Sprache ComboBox: Monatsverteilung:
        Auswahl_Monatsverteilung.Items.Add(MySprache(My.Settings.Beschriftung_Monatsverteilung_1))
        ' The two month-distribution entries carry codes 0 and 1.
        SetItemData(Auswahl_Monatsverteilung, 0, 0)
        Auswahl_Monatsverteilung.Items.Add(MySprache(My.Settings.Beschriftung_Monatsverteilung_2))
        SetItemData(Auswahl_Monatsverteilung, 1, 1)

        ' Sprache ComboBox: Beleuchtungselemente
        Auswahl_Art_Beleuchtung_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Beleuchtung_1))
        ' The three area combo boxes get the same three lighting-type entries, each with code
        ' equal to its position.
        SetItemData(Auswahl_Art_Beleuchtung_1, 0, 0)
        Auswahl_Art_Beleuchtung_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Beleuchtung_2))
        SetItemData(Auswahl_Art_Beleuchtung_1, 1, 1)
        Auswahl_Art_Beleuchtung_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Beleuchtung_3))
        SetItemData(Auswahl_Art_Beleuchtung_1, 2, 2)
        Auswahl_Art_Beleuchtung_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Beleuchtung_1))
        SetItemData(Auswahl_Art_Beleuchtung_2, 0, 0)
        Auswahl_Art_Beleuchtung_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Beleuchtung_2))
        SetItemData(Auswahl_Art_Beleuchtung_2, 1, 1)
        Auswahl_Art_Beleuchtung_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Beleuchtung_3))
        SetItemData(Auswahl_Art_Beleuchtung_2, 2, 2)
        Auswahl_Art_Beleuchtung_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Beleuchtung_1))
        SetItemData(Auswahl_Art_Beleuchtung_3, 0, 0)
        Auswahl_Art_Beleuchtung_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Beleuchtung_2))
        SetItemData(Auswahl_Art_Beleuchtung_3, 1, 1)
        Auswahl_Art_Beleuchtung_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Beleuchtung_3))
        SetItemData(Auswahl_Art_Beleuchtung_3, 2, 2)

        ' Sprache ComboBox: Lampenauswahl:
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_1))
        ' The fifteen lamp-type entries get codes 0 to 14, equal to their positions. The same list
        ' is built for areas 2 and 3 below, so a stored code means the same lamp in every area.
        SetItemData(Auswahl_Art_Lampen_1, 0, 0)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_2))
        SetItemData(Auswahl_Art_Lampen_1, 1, 1)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_3))
        SetItemData(Auswahl_Art_Lampen_1, 2, 2)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_4))
        SetItemData(Auswahl_Art_Lampen_1, 3, 3)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_5))
        SetItemData(Auswahl_Art_Lampen_1, 4, 4)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_6))
        SetItemData(Auswahl_Art_Lampen_1, 5, 5)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_7))
        SetItemData(Auswahl_Art_Lampen_1, 6, 6)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_8))
        SetItemData(Auswahl_Art_Lampen_1, 7, 7)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_9))
        SetItemData(Auswahl_Art_Lampen_1, 8, 8)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_10))
        SetItemData(Auswahl_Art_Lampen_1, 9, 9)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_11))
        SetItemData(Auswahl_Art_Lampen_1, 10, 10)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_12))
        SetItemData(Auswahl_Art_Lampen_1, 11, 11)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_13))
        SetItemData(Auswahl_Art_Lampen_1, 12, 12)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_14))
        SetItemData(Auswahl_Art_Lampen_1, 13, 13)
        Auswahl_Art_Lampen_1.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_15))
        SetItemData(Auswahl_Art_Lampen_1, 14, 14)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_1))
        SetItemData(Auswahl_Art_Lampen_2, 0, 0)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_2))
        SetItemData(Auswahl_Art_Lampen_2, 1, 1)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_3))
        SetItemData(Auswahl_Art_Lampen_2, 2, 2)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_4))
        SetItemData(Auswahl_Art_Lampen_2, 3, 3)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_5))
        SetItemData(Auswahl_Art_Lampen_2, 4, 4)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_6))
        SetItemData(Auswahl_Art_Lampen_2, 5, 5)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_7))
        SetItemData(Auswahl_Art_Lampen_2, 6, 6)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_8))
        SetItemData(Auswahl_Art_Lampen_2, 7, 7)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_9))
        SetItemData(Auswahl_Art_Lampen_2, 8, 8)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_10))
        SetItemData(Auswahl_Art_Lampen_2, 9, 9)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_11))
        SetItemData(Auswahl_Art_Lampen_2, 10, 10)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_12))
        SetItemData(Auswahl_Art_Lampen_2, 11, 11)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_13))
        SetItemData(Auswahl_Art_Lampen_2, 12, 12)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_14))
        SetItemData(Auswahl_Art_Lampen_2, 13, 13)
        Auswahl_Art_Lampen_2.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_15))
        SetItemData(Auswahl_Art_Lampen_2, 14, 14)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_1))
        SetItemData(Auswahl_Art_Lampen_3, 0, 0)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_2))
        SetItemData(Auswahl_Art_Lampen_3, 1, 1)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_3))
        SetItemData(Auswahl_Art_Lampen_3, 2, 2)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_4))
        SetItemData(Auswahl_Art_Lampen_3, 3, 3)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_5))
        SetItemData(Auswahl_Art_Lampen_3, 4, 4)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_6))
        SetItemData(Auswahl_Art_Lampen_3, 5, 5)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_7))
        SetItemData(Auswahl_Art_Lampen_3, 6, 6)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_8))
        SetItemData(Auswahl_Art_Lampen_3, 7, 7)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_9))
        SetItemData(Auswahl_Art_Lampen_3, 8, 8)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_10))
        SetItemData(Auswahl_Art_Lampen_3, 9, 9)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_11))
        SetItemData(Auswahl_Art_Lampen_3, 10, 10)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_12))
        SetItemData(Auswahl_Art_Lampen_3, 11, 11)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_13))
        SetItemData(Auswahl_Art_Lampen_3, 12, 12)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_14))
        SetItemData(Auswahl_Art_Lampen_3, 13, 13)
        Auswahl_Art_Lampen_3.Items.Add(MySprache(My.Settings.Beschriftung_Art_Lampe_15))
        SetItemData(Auswahl_Art_Lampen_3, 14, 14)

        ' Sprache ComboBox: Referenzanlage:
        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) + " Nr. 1")
        ' The reference combo box has a single entry with code 1. Code 1 is the only value for
        ' which the reference description handler sets any text.
        SetItemData(Auswahl_Referenzanlage, 0, 1)

        ' Sprache Label
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Kunstlicht)
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Referenzanlage)
        Frame_Kunstlicht.Text = MySprache(My.Settings.Beschriftung_Kunstlicht)
        Frame_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)
        Group_Bereich_1.Text = MySprache(My.Settings.Beschriftung_Bereich) + " 1"
        Group_Bereich_2.Text = MySprache(My.Settings.Beschriftung_Bereich) + " 2"
        Group_Bereich_3.Text = MySprache(My.Settings.Beschriftung_Bereich) + " 3"
        ' Area tab captions start without percentages. Text_Anteil_ValueChanged later rewrites
        ' them with the current shares.
        UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Bereich) + " 1"
        UltraTabControl1.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Bereich) + " 2"
        UltraTabControl1.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Bereich) + " 3"

        Label_Art_Berechnung.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)
        Label_Bewertungsleistung.Text = MySprache(My.Settings.Beschriftung_Bewertungsleistung)
        Label_Praesenzmelder.Text = MySprache(My.Settings.Beschriftung_Praesenzmelder)
        Label_Kontrollsystem.Text = MySprache(My.Settings.Beschriftung_Kontrollsystem)
        Label_Monatsverteilung.Text = MySprache(My.Settings.Beschriftung_Monatsverteilung)
        Label_Anteil_1.Text = MySprache(My.Settings.Beschriftung_Anteil)
        Label_Art_Beleuchtung_1.Text = MySprache(My.Settings.Beschriftung_Beleuchtungart)
        Label_Art_Lampen_1.Text = MySprache(My.Settings.Beschriftung_Art_Lampen)
        Label_Anteil_2.Text = MySprache(My.Settings.Beschriftung_Anteil)
        Label_Art_Beleuchtung_2.Text = MySprache(My.Settings.Beschriftung_Beleuchtungart)
        Label_Art_Lampen_2.Text = MySprache(My.Settings.Beschriftung_Art_Lampen)
        Label_Anteil_3.Text = MySprache(My.Settings.Beschriftung_Anteil)
        Label_Art_Beleuchtung_3.Text = MySprache(My.Settings.Beschriftung_Beleuchtungart)
        Label_Art_Lampen_3.Text = MySprache(My.Settings.Beschriftung_Art_Lampen)
        Label_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)
        Label_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Beschriftung_Anlagenbeschreibung)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' When Randbedingung_Berechnungsart is 1, the area caption, field and unit are hidden.
        ' Load still fills Text_Flaeche in that case.
        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
            Label_Flaeche.Visible = False
            Text_Flaeche.Visible = False
            Einheit_Flaeche.Visible = False
        End If


    End Sub


#End Region

#Region "Formular laden"

    ''' <summary>
    ''' Copies the record selected by VB_Nummer_Anlage into the controls. Setting SelectedIndex on a
    ''' combo box raises its SelectedIndexChanged handler, so the enabling rules and the reference
    ''' description are applied while loading.
    ''' </summary>
    Private Sub Form_Anlage_Beleuchtung_Detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loop counter for scanning combo entries; it is passed to GetItemData as the list
        ' position.
        Dim Zaehler As Single

        With VB_Beleuchtung(VB_Nummer_Anlage)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            For Zaehler = 0 To Auswahl_Art_Berechnung.Items.Count - 1
                ' Each scan walks every entry and selects the one whose code equals the stored
                ' value. For example, a stored Berechnungsart of 2 selects position 1. If no code
                ' matches, the selection is not changed here.
                If GetItemData(Auswahl_Art_Berechnung, Zaehler) = .Berechnungsart Then Auswahl_Art_Berechnung.SelectedIndex = Zaehler
            Next
            ' FormatNumber with -1 digits after the decimal uses the regional default number of
            ' decimals.
            Text_Bewertungsleistung.Text = FormatNumber(.Bewertungsleistung, -1)
            Check_Praesenzmelder.Checked = .Praesenzmelder
            For Zaehler = 0 To Auswahl_Kontrollsystem.Items.Count - 1
                If GetItemData(Auswahl_Kontrollsystem, Zaehler) = .Kontrollsystem Then Auswahl_Kontrollsystem.SelectedIndex = Zaehler
            Next
            For Zaehler = 0 To Auswahl_Monatsverteilung.Items.Count - 1
                If GetItemData(Auswahl_Monatsverteilung, Zaehler) = .Monatsverteilung Then Auswahl_Monatsverteilung.SelectedIndex = Zaehler
            Next

            ' Share 1 is loaded before shares 2 and 3. When their ValueChanged handler runs, it
            ' replaces share 1 with the remainder up to 100.
            Text_Anteil_1.Text = FormatNumber(.Anteil_1, -1)
            For Zaehler = 0 To Auswahl_Art_Beleuchtung_1.Items.Count - 1
                If GetItemData(Auswahl_Art_Beleuchtung_1, Zaehler) = .Beleuchtungsart_1 Then Auswahl_Art_Beleuchtung_1.SelectedIndex = Zaehler
            Next
            For Zaehler = 0 To Auswahl_Art_Lampen_1.Items.Count - 1
                If GetItemData(Auswahl_Art_Lampen_1, Zaehler) = .Lampenart_1 Then Auswahl_Art_Lampen_1.SelectedIndex = Zaehler
            Next

            Text_Anteil_2.Text = FormatNumber(.Anteil_2, -1)
            For Zaehler = 0 To Auswahl_Art_Beleuchtung_2.Items.Count - 1
                If GetItemData(Auswahl_Art_Beleuchtung_2, Zaehler) = .Beleuchtungsart_2 Then Auswahl_Art_Beleuchtung_2.SelectedIndex = Zaehler
            Next
            For Zaehler = 0 To Auswahl_Art_Lampen_2.Items.Count - 1
                If GetItemData(Auswahl_Art_Lampen_2, Zaehler) = .Lampenart_2 Then Auswahl_Art_Lampen_2.SelectedIndex = Zaehler
            Next

            Text_Anteil_3.Text = FormatNumber(.Anteil_3, -1)

            For Zaehler = 0 To Auswahl_Art_Beleuchtung_3.Items.Count - 1
                If GetItemData(Auswahl_Art_Beleuchtung_3, Zaehler) = .Beleuchtungsart_3 Then Auswahl_Art_Beleuchtung_3.SelectedIndex = Zaehler
            Next
            For Zaehler = 0 To Auswahl_Art_Lampen_3.Items.Count - 1
                If GetItemData(Auswahl_Art_Lampen_3, Zaehler) = .Lampenart_3 Then Auswahl_Art_Lampen_3.SelectedIndex = Zaehler
            Next

            ' Referenzanlage
            For Zaehler = 0 To Auswahl_Referenzanlage.Items.Count - 1
                ' With only code 1 in this list, any other stored reference value leaves the
                ' selection untouched.
                If GetItemData(Auswahl_Referenzanlage, Zaehler) = .Referenzanlage Then Auswahl_Referenzanlage.SelectedIndex = Zaehler
            Next

            ' The area value is shown here, but the OK handler does not write Flaeche back to the
            ' record.
            Text_Flaeche.Text = FormatNumber(.Flaeche, -1)

        End With
    End Sub


#End Region

#Region "ändern"

    ''' <summary>
    ''' Checks the name, then writes every control value into the record and closes. An empty name
    ''' shows a message, puts the focus on the name field and returns without saving or closing.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Try
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If


            ' The form is hidden before the record is written; it is shown again if writing fails.
            Me.Visible = False

            With VB_Beleuchtung(VB_Nummer_Anlage)
                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked

                ' The code stored is the item data of the selected entry, not its position. With
                ' the second calculation entry selected, the record gets 2.
                .Berechnungsart = GetItemData(Auswahl_Art_Berechnung, Auswahl_Art_Berechnung.SelectedIndex)
                ' The text is converted implicitly to the field's type. Non-numeric text throws,
                ' and the Catch block reports it. Fields assigned before the failing line keep
                ' their new values.
                .Bewertungsleistung = Text_Bewertungsleistung.Text
                .Praesenzmelder = Check_Praesenzmelder.Checked
                .Kontrollsystem = GetItemData(Auswahl_Kontrollsystem, Auswahl_Kontrollsystem.SelectedIndex)
                ' Share 1 is saved as displayed, which is normally the remainder that
                ' Text_Anteil_ValueChanged computed from shares 2 and 3.
                .Anteil_1 = Text_Anteil_1.Text
                .Beleuchtungsart_1 = GetItemData(Auswahl_Art_Beleuchtung_1, Auswahl_Art_Beleuchtung_1.SelectedIndex)
                .Lampenart_1 = GetItemData(Auswahl_Art_Lampen_1, Auswahl_Art_Lampen_1.SelectedIndex)
                .Anteil_2 = Text_Anteil_2.Text
                .Beleuchtungsart_2 = GetItemData(Auswahl_Art_Beleuchtung_2, Auswahl_Art_Beleuchtung_2.SelectedIndex)
                .Lampenart_2 = GetItemData(Auswahl_Art_Lampen_2, Auswahl_Art_Lampen_2.SelectedIndex)
                .Anteil_3 = Text_Anteil_3.Text
                .Beleuchtungsart_3 = GetItemData(Auswahl_Art_Beleuchtung_3, Auswahl_Art_Beleuchtung_3.SelectedIndex)
                .Lampenart_3 = GetItemData(Auswahl_Art_Lampen_3, Auswahl_Art_Lampen_3.SelectedIndex)
                ' Referenzanlage
                .Referenzanlage = GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)
                .Monatsverteilung = GetItemData(Auswahl_Monatsverteilung, Auswahl_Monatsverteilung.SelectedIndex)

            End With

        Catch ex As Exception
            ' Shows the conversion or assignment error and makes the hidden form visible again, so
            ' the user can correct the input. The form stays open because Sofortbeenden is still
            ' 0.
            MsgBox(ex.Message)
            Me.Visible = True
            Exit Sub
        End Try

        ' Setting the flag before Close stops OnClosing from asking for confirmation after a
        ' successful save.
        Sofortbeenden = 1
        ' Calls formschliessen with the form name before Close; OnClosing does not call it again
        ' because the flag is now 1.
        Call Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything to the record, so all edits made in the form are discarded.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        Call Modul_Form_geoeffnet.formschliessen(Me.Name)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Called for every close, whether from the buttons or from the window's close box. The base
    ''' call comes first so Closing listeners run before the prompt.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        ' Only a close that did not come from OK or Cancel reaches this prompt.
        If Sofortbeenden = 0 Then
            ' The MsgBox result is kept as a number and compared with MsgBoxResult.No below.
            Dim schliessen As Single = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If schliessen = MsgBoxResult.No Then
                ' Answering No cancels the close and shows the form again, because it may have
                ' been hidden before.
                e.Cancel = True
                Me.Visible = True
            Else
                ' Answering Yes calls formschliessen and lets the close go ahead without saving.
                Call Modul_Form_geoeffnet.formschliessen(Me.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handles the power field and the three share fields, not Text_Flaeche.
    ''' Non-numeric text is replaced by 0 and the focus returns to the field. The sender is accessed
    ''' late-bound, through its Text and select members.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) Handles Text_Bewertungsleistung.LostFocus, Text_Anteil_2.LostFocus, Text_Anteil_1.LostFocus, Text_Anteil_3.LostFocus
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Switches between two input modes based on the selected calculation code. Codes 0 and 1
    ''' disable the power field and enable the area details. Code 2 does the reverse: it enables the
    ''' power field and disables the lighting and lamp types and shares 2 and 3. Any other code
    ''' changes nothing. Text_Anteil_1 is never touched here.
    ''' </summary>
    Private Sub Auswahl_Art_Berechnung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Art_Berechnung.SelectedIndexChanged
        Select Case GetItemData(Auswahl_Art_Berechnung, Auswahl_Art_Berechnung.SelectedIndex)
            Case 0, 1
                ' With codes 0 and 1 the power field stays disabled, but its value is still saved
                ' by OK.
                Text_Bewertungsleistung.Enabled = False
                Check_Praesenzmelder.Enabled = True
                Auswahl_Kontrollsystem.Enabled = True
                Auswahl_Monatsverteilung.Enabled = True
                Auswahl_Art_Beleuchtung_1.Enabled = True
                Auswahl_Art_Lampen_1.Enabled = True
                Text_Anteil_2.Enabled = True
                Auswahl_Art_Beleuchtung_2.Enabled = True
                Auswahl_Art_Lampen_2.Enabled = True
                Text_Anteil_3.Enabled = True
                Auswahl_Art_Beleuchtung_3.Enabled = True
                Auswahl_Art_Lampen_3.Enabled = True
            Case 2
                Text_Bewertungsleistung.Enabled = True
                Check_Praesenzmelder.Enabled = True
                Auswahl_Kontrollsystem.Enabled = True
                Auswahl_Monatsverteilung.Enabled = True
                ' Under code 2 only the power field and the general options stay editable. The
                ' area values remain in the controls and are still saved.
                Auswahl_Art_Beleuchtung_1.Enabled = False
                Auswahl_Art_Lampen_1.Enabled = False
                Text_Anteil_2.Enabled = False
                Auswahl_Art_Beleuchtung_2.Enabled = False
                Auswahl_Art_Lampen_2.Enabled = False
                Text_Anteil_3.Enabled = False
                Auswahl_Art_Beleuchtung_3.Enabled = False
                Auswahl_Art_Lampen_3.Enabled = False
        End Select

    End Sub

    Private Sub Text_Anteil_ValueChanged(sender As Object, e As EventArgs) Handles Text_Anteil_2.ValueChanged, Text_Anteil_3.ValueChanged
        Try
            ' Keeps the three shares adding up to 100. For example, shares 2 and 3 of 30 and 20
            ' give share 1 a value of 50. Negative results are not prevented here: 70 and 40 give
            ' -10.
            Text_Anteil_1.Value = 100 - Text_Anteil_2.Value - Text_Anteil_3.Value

            ' Each area caption and its tab caption show the current share, for example "… 1 (50
            ' %)".
            Group_Bereich_1.Text = MySprache(My.Settings.Beschriftung_Bereich) + " 1" + " (" + CStr(Text_Anteil_1.Value) + " %)"
            UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Bereich) + " 1" + " (" + CStr(Text_Anteil_1.Value) + " %)"
            Group_Bereich_2.Text = MySprache(My.Settings.Beschriftung_Bereich) + " 2" + " (" + CStr(Text_Anteil_2.Value) + " %)"
            UltraTabControl1.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Bereich) + " 2" + " (" + CStr(Text_Anteil_2.Value) + " %)"
            Group_Bereich_3.Text = MySprache(My.Settings.Beschriftung_Bereich) + " 3" + " (" + CStr(Text_Anteil_3.Value) + " %)"
            ' Exceptions are ignored, so a failure leaves later captions with their previous text.
            UltraTabControl1.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Bereich) + " 3" + " (" + CStr(Text_Anteil_3.Value) + " %)"
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Referenzanlage suchen"

    ''' <summary>
    ''' Fills the reference description for the selected reference code. Text is set only for code
    ''' 1, with VB_Version.Typ 6 and a matching Energiegesetzgebung value. In every other
    ''' combination the description keeps its previous text.
    ''' </summary>
    Private Sub Auswahl_Referenzanlage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Referenzanlage.SelectedIndexChanged
        Dim Referenzanlage As Single

        Referenzanlage = GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)

        Select Case Referenzanlage
            Case 1

                ' Anlagenbeschreibung
                Select VB_Version.Typ

                    Case 6
                        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                            ' Energiegesetzgebung 5 or 6 selects the _2009 description text.
                            Case 5, 6
                                Select Case Referenzanlage
                                    Case 1
                                        Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Beleuchtung_1_2009)
                                End Select

                            ' Values 8, 10, 12 and 14 all select the same _2020 description text.
                            ' 12 and 14 are handled in their own branches with the same result.
                            Case 8, 10
                                Select Case Referenzanlage
                                    Case 1
                                        Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Beleuchtung_1_2020)
                                End Select
                            Case 12
                                Select Case Referenzanlage
                                    Case 1
                                        Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Beleuchtung_1_2020)
                                End Select
                            Case 14
                                Select Case Referenzanlage
                                    Case 1
                                        Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Beleuchtung_1_2020)
                                End Select
                        End Select
                End Select
        End Select
    End Sub

#End Region

#Region "Allgemeine Funktionen"

    ''' <summary>
    ''' Selects the whole content when one of these fields gets the focus, so typing replaces the
    ''' old value.
    ''' </summary>
    Private Sub Text_Enter(sender As Object, e As EventArgs) Handles Text_Bezeichnung.Enter, Text_Bewertungsleistung.Enter, Text_Anteil_2.Enter, Text_Anteil_1.Enter, Text_Anteil_3.Enter
        Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' Selects all text of the given control through late binding. Exceptions are ignored, for
    ''' example when the sender has no matching Select or Text member, so entering the field still
    ''' works.
    ''' </summary>
    Private Sub Text_Markieren(sender As Object)
        Try
            Dim Text As Object = sender
            Text.Select(0, Text.Text.Length)
            Text = Nothing
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
