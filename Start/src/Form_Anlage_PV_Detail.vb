' Edits the photovoltaic settings held in VB_Allgemein.Photovoltaikanlage through a dialog. The
' constructor fills every combo box and uses the VB6 compatibility SetItemData to pair each item
' with an integer. The billing list gets different items depending on the Art and GEG arguments.
' Load selects, in each list, the item whose data equals the stored value and copies the stored
' numbers into the text boxes. Button_OK checks the numeric boxes and only then calls
' Daten_speichern, which writes the item data of each selection back into the same record before
' the form closes. Changing the peak power method switches which of its two dependent inputs is
' enabled.
Imports Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The form keeps none of these values between openings. Each time it reads from and writes to the
''' shared record, so the constructor must fill the lists before Load can look stored values up in
''' them.
''' </summary>
Public Class Form_Anlage_PV_Detail
    '####################################################################################
    ' Formular: Berechnung Photovoltaikanlage (DIN V 18599-9)
    '####################################################################################

    '===================================================================================
    ' Initialisierung
    '===================================================================================
    Public Sub New(ByVal Art As Integer, ByVal GEG As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen durchführen
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, Tab_Solarflaechen)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Berechnung)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Modul)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Installation_1)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Installation_2)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Installation_3)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Stromspeicher)

        ' Auswahl der Art der Verrechnung
        Select Case Art
            ' Art picks between two label sets: the odd-numbered settings for 0 and the
            ' even-numbered ones for 1. Any other Art adds no billing item and sets no selection.
            Case 0
                ' Only GEG 2020 offers two billing choices, with data 0 and 1, while 2023, 2024
                ' and 2026 offer a single item with data 0. A record saved with 1 under 2020 and
                ' opened under 2023 finds no matching item in Load, so it keeps index 0 and is
                ' saved back as 0.
                Select Case GEG
                    Case 2020
                        Auswahl_PV_Art_Verrechnung.Items.Add(MySprache(My.Settings.Beschriftung_PV_Art_Verrechnung_1))
                        SetItemData(Auswahl_PV_Art_Verrechnung, 0, 0)
                        Auswahl_PV_Art_Verrechnung.Items.Add(MySprache(My.Settings.Beschriftung_PV_Art_Verrechnung_3))
                        SetItemData(Auswahl_PV_Art_Verrechnung, 1, 1)

                    Case 2023, 2024
                        Auswahl_PV_Art_Verrechnung.Items.Add(MySprache(My.Settings.Beschriftung_PV_Art_Verrechnung_5))
                        SetItemData(Auswahl_PV_Art_Verrechnung, 0, 0)

                    Case 2026
                        Auswahl_PV_Art_Verrechnung.Items.Add(MySprache(My.Settings.Beschriftung_PV_Art_Verrechnung_7))
                        SetItemData(Auswahl_PV_Art_Verrechnung, 0, 0)
                End Select
                ' Default for new projects. Form_Anlage_PV_Detail_Load overrides it only when the
                ' stored value matches an item's data.
                Auswahl_PV_Art_Verrechnung.SelectedIndex = 0

            ' Same structure as Art 0 but with the even-numbered labels, so the stored data values
            ' 0 and 1 mean the same list position under both Art values.
            Case 1
                Select Case GEG
                    Case 2020
                        Auswahl_PV_Art_Verrechnung.Items.Add(MySprache(My.Settings.Beschriftung_PV_Art_Verrechnung_2))
                        SetItemData(Auswahl_PV_Art_Verrechnung, 0, 0)
                        Auswahl_PV_Art_Verrechnung.Items.Add(MySprache(My.Settings.Beschriftung_PV_Art_Verrechnung_4))
                        SetItemData(Auswahl_PV_Art_Verrechnung, 1, 1)

                    Case 2023, 2024
                        Auswahl_PV_Art_Verrechnung.Items.Add(MySprache(My.Settings.Beschriftung_PV_Art_Verrechnung_6))
                        SetItemData(Auswahl_PV_Art_Verrechnung, 0, 0)

                    Case 2026
                        Auswahl_PV_Art_Verrechnung.Items.Add(MySprache(My.Settings.Beschriftung_PV_Art_Verrechnung_8))
                        SetItemData(Auswahl_PV_Art_Verrechnung, 0, 0)
                End Select
                Auswahl_PV_Art_Verrechnung.SelectedIndex = 0
        End Select

        ' Auswahl für die Berechnung der Peakleistung
        Auswahl_Berechnung_Peakleistung.Items.Add(MySprache(My.Settings.Beschriftung_Berechnung_Peakleistung_1))
        ' In the peak power, technology, cell type and building integration lists the item data
        ' equals the index, so the stored value is just the position. The peak power data is what
        ' the SelectedIndexChanged handler switches on.
        SetItemData(Auswahl_Berechnung_Peakleistung, 0, 0)
        Auswahl_Berechnung_Peakleistung.Items.Add(MySprache(My.Settings.Beschriftung_Berechnung_Peakleistung_2))
        SetItemData(Auswahl_Berechnung_Peakleistung, 1, 1)

        ' Auswahl der Technologie
        Auswahl_Technologie.Items.Add(MySprache(My.Settings.Beschriftung_PV_Technologie_1))
        ' Technology data runs from 0 to 2, in list order.
        SetItemData(Auswahl_Technologie, 0, 0)
        Auswahl_Technologie.Items.Add(MySprache(My.Settings.Beschriftung_PV_Technologie_2))
        SetItemData(Auswahl_Technologie, 1, 1)
        Auswahl_Technologie.Items.Add(MySprache(My.Settings.Beschriftung_PV_Technologie_3))
        SetItemData(Auswahl_Technologie, 2, 2)

        ' Auswahl des Zelltyps
        Auswahl_Zelltyp.Items.Add(MySprache(My.Settings.Beschriftung_PV_Zelltyp_1))
        ' Cell type data runs from 0 to 3. This list is only enabled while the peak power method
        ' with data 1 is selected.
        SetItemData(Auswahl_Zelltyp, 0, 0)
        Auswahl_Zelltyp.Items.Add(MySprache(My.Settings.Beschriftung_PV_Zelltyp_2))
        SetItemData(Auswahl_Zelltyp, 1, 1)
        Auswahl_Zelltyp.Items.Add(MySprache(My.Settings.Beschriftung_PV_Zelltyp_3))
        SetItemData(Auswahl_Zelltyp, 2, 2)
        Auswahl_Zelltyp.Items.Add(MySprache(My.Settings.Beschriftung_PV_Zelltyp_4))
        SetItemData(Auswahl_Zelltyp, 3, 3)

        ' Auswahl der Situation 1
        Auswahl_Himmelsrichtung_1.Items.Add(MySprache(My.Settings.HR_Nord))
        ' Direction data runs from -7 to 0 in list order, so each item stores its index minus 7.
        ' South at index 2 stores -5, and Load finds index 2 again by searching for -5. Items may
        ' only be reordered together with their data values, because the data, not the position,
        ' is what gets saved.
        SetItemData(Auswahl_Himmelsrichtung_1, 0, -7)
        Auswahl_Himmelsrichtung_1.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Himmelsrichtung_1, 1, -6)
        Auswahl_Himmelsrichtung_1.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Himmelsrichtung_1, 2, -5)
        Auswahl_Himmelsrichtung_1.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Himmelsrichtung_1, 3, -4)
        Auswahl_Himmelsrichtung_1.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Himmelsrichtung_1, 4, -3)
        Auswahl_Himmelsrichtung_1.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Himmelsrichtung_1, 5, -2)
        Auswahl_Himmelsrichtung_1.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Himmelsrichtung_1, 6, -1)
        Auswahl_Himmelsrichtung_1.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Himmelsrichtung_1, 7, 0)

        ' Building integration data runs from 0 to 2 and is set up identically for all three
        ' surfaces.
        Auswahl_Gebaeudeintegration_1.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_0))
        SetItemData(Auswahl_Gebaeudeintegration_1, 0, 0)
        Auswahl_Gebaeudeintegration_1.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_1))
        SetItemData(Auswahl_Gebaeudeintegration_1, 1, 1)
        Auswahl_Gebaeudeintegration_1.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_2))
        SetItemData(Auswahl_Gebaeudeintegration_1, 2, 2)

        ' Auswahl der Situation 2
        Auswahl_Himmelsrichtung_2.Items.Add(MySprache(My.Settings.HR_Nord))
        ' The second surface uses exactly the same direction and integration tables as the first,
        ' so a stored value means the same choice on either surface.
        SetItemData(Auswahl_Himmelsrichtung_2, 0, -7)
        Auswahl_Himmelsrichtung_2.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Himmelsrichtung_2, 1, -6)
        Auswahl_Himmelsrichtung_2.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Himmelsrichtung_2, 2, -5)
        Auswahl_Himmelsrichtung_2.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Himmelsrichtung_2, 3, -4)
        Auswahl_Himmelsrichtung_2.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Himmelsrichtung_2, 4, -3)
        Auswahl_Himmelsrichtung_2.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Himmelsrichtung_2, 5, -2)
        Auswahl_Himmelsrichtung_2.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Himmelsrichtung_2, 6, -1)
        Auswahl_Himmelsrichtung_2.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Himmelsrichtung_2, 7, 0)

        Auswahl_Gebaeudeintegration_2.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_0))
        SetItemData(Auswahl_Gebaeudeintegration_2, 0, 0)
        Auswahl_Gebaeudeintegration_2.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_1))
        SetItemData(Auswahl_Gebaeudeintegration_2, 1, 1)
        Auswahl_Gebaeudeintegration_2.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_2))
        SetItemData(Auswahl_Gebaeudeintegration_2, 2, 2)

        ' Auswahl der Situation 3
        Auswahl_Himmelsrichtung_3.Items.Add(MySprache(My.Settings.HR_Nord))
        ' Same direction table again for the third surface, so Himmelsrichtung_3 uses the -7 to 0
        ' encoding as well.
        SetItemData(Auswahl_Himmelsrichtung_3, 0, -7)
        Auswahl_Himmelsrichtung_3.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Himmelsrichtung_3, 1, -6)
        Auswahl_Himmelsrichtung_3.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Himmelsrichtung_3, 2, -5)
        Auswahl_Himmelsrichtung_3.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Himmelsrichtung_3, 3, -4)
        Auswahl_Himmelsrichtung_3.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Himmelsrichtung_3, 4, -3)
        Auswahl_Himmelsrichtung_3.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Himmelsrichtung_3, 5, -2)
        Auswahl_Himmelsrichtung_3.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Himmelsrichtung_3, 6, -1)
        Auswahl_Himmelsrichtung_3.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Himmelsrichtung_3, 7, 0)

        Auswahl_Gebaeudeintegration_3.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_0))
        SetItemData(Auswahl_Gebaeudeintegration_3, 0, 0)
        Auswahl_Gebaeudeintegration_3.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_1))
        SetItemData(Auswahl_Gebaeudeintegration_3, 1, 1)
        Auswahl_Gebaeudeintegration_3.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_2))
        SetItemData(Auswahl_Gebaeudeintegration_3, 2, 2)

        ' Beschriftung GroupBox
        Group_Berechnung.Text = MySprache(My.Settings.Beschriftung_Art_der_Berechnung)
        Group_Modul.Text = MySprache(My.Settings.Beschriftung_Produktdaten_Modul)
        Group_Installation_1.Text = MySprache(My.Settings.Beschriftung_Installation_Modul)
        Group_Installation_2.Text = MySprache(My.Settings.Beschriftung_Installation_Modul)
        Group_Installation_3.Text = MySprache(My.Settings.Beschriftung_Installation_Modul)
        Group_Stromspeicher.Text = MySprache(My.Settings.Beschriftung_Solarspeicher)

        ' Dialog beschriften
        Label_Photovoltaikanlage_verwenden.Text = MySprache(My.Settings.Beschriftung_Photovoltaikanlage_verwenden)
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Anzahl_Module_1.Text = MySprache(My.Settings.Beschriftung_Anzahl_Module)
        Label_Flaeche_Modul.Text = MySprache(My.Settings.Beschriftung_Flaeche_Modul)
        Label_Peakleistung_Modul.Text = MySprache(My.Settings.Beschriftung_Peakleistung_Modul)
        Label_Himmelsrichtung_1.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Neigung_1.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Gebaeudeintegration_1.Text = MySprache(My.Settings.Beschriftung_Gebaeudeintegration)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
    End Sub

    '===================================================================================
    ' Laden der Daten
    '===================================================================================
    Private Sub Form_Anlage_PV_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Single

        ' Zuweisung der Variablen
        With VB_Allgemein.Photovoltaikanlage
            ' Load runs after the constructor, so every list is already filled when the stored
            ' values are matched against item data below.
            Check_Aktiv.Checked = .Aktiv
            Text_Bezeichnung.Text = .Bezeichnung

            ' Art der Verrechnung
            For i = 0 To Auswahl_PV_Art_Verrechnung.Items.Count - 1 Step 1
                ' The loop does not stop at the first hit, so if two items shared a data value the
                ' last one would win. With no match the selection stays as it was, which for this
                ' list is index 0 from the constructor.
                If GetItemData(Auswahl_PV_Art_Verrechnung, CInt(i)) = .Art_Verrechnung Then
                    Auswahl_PV_Art_Verrechnung.SelectedIndex = CInt(i)
                End If
            Next i
            ' Numbers are shown with CStr and read back with CInt or CSng in Daten_speichern, and
            ' both sides use the current culture. A module area of 1.5 shown as 1,5 under a German
            ' culture therefore converts back to 1.5.
            Text_Anzahl_Geschosse.Text = CStr(.Anzahl_Geschosse)

            Text_Flaeche_Modul.Text = CStr(.Flaeche_Modul)

            ' Berechnung der Peakleistung
            For i = 0 To Auswahl_Berechnung_Peakleistung.Items.Count - 1 Step 1
                ' Setting SelectedIndex here raises SelectedIndexChanged, which sets the enabled
                ' state of the peak power box and the cell type list to match the stored method.
                ' If the stored value matches neither item, no selection is made and the handler
                ' does not run.
                If GetItemData(Auswahl_Berechnung_Peakleistung, CInt(i)) = .Berechnung_Peakleistung Then
                    Auswahl_Berechnung_Peakleistung.SelectedIndex = CInt(i)
                End If
            Next i
            Text_Peakleistung_Modul.Text = CStr(.Peakleistung_Modul)

            ' Technologie
            For i = 0 To Auswahl_Technologie.Items.Count - 1 Step 1
                If GetItemData(Auswahl_Technologie, CInt(i)) = .Technologie Then
                    Auswahl_Technologie.SelectedIndex = CInt(i)
                End If
            Next i

            ' Zelltyp
            For i = 0 To Auswahl_Zelltyp.Items.Count - 1 Step 1
                ' The cell type is selected even while its list will be disabled, so the stored
                ' value is still shown if the user switches methods.
                If GetItemData(Auswahl_Zelltyp, CInt(i)) = .Zelltyp Then
                    Auswahl_Zelltyp.SelectedIndex = CInt(i)
                End If
            Next i

            ' Fläche 1
            Text_Anzahl_Module_1.Text = CStr(.Anzahl_Module_1)
            For i = 0 To Auswahl_Himmelsrichtung_1.Items.Count - 1 Step 1
                ' With a stored direction of -2 the loop selects index 5, the sixth item.
                If GetItemData(Auswahl_Himmelsrichtung_1, CInt(i)) = .Himmelsrichtung_1 Then
                    Auswahl_Himmelsrichtung_1.SelectedIndex = CInt(i)
                End If
            Next i
            Text_Neigung_1.Text = CStr(.Neigung_1)
            For i = 0 To Auswahl_Gebaeudeintegration_1.Items.Count - 1 Step 1
                If GetItemData(Auswahl_Gebaeudeintegration_1, CInt(i)) = .Gebaeudeintegration_1 Then
                    Auswahl_Gebaeudeintegration_1.SelectedIndex = CInt(i)
                End If
            Next i

            ' Fläche 2
            Text_Anzahl_Module_2.Text = CStr(.Anzahl_Module_2)
            For i = 0 To Auswahl_Himmelsrichtung_2.Items.Count - 1 Step 1
                If GetItemData(Auswahl_Himmelsrichtung_2, CInt(i)) = .Himmelsrichtung_2 Then
                    Auswahl_Himmelsrichtung_2.SelectedIndex = CInt(i)
                End If
            Next i
            Text_Neigung_2.Text = CStr(.Neigung_2)
            For i = 0 To Auswahl_Gebaeudeintegration_2.Items.Count - 1 Step 1
                If GetItemData(Auswahl_Gebaeudeintegration_2, CInt(i)) = .Gebaeudeintegration_2 Then
                    Auswahl_Gebaeudeintegration_2.SelectedIndex = CInt(i)
                End If
            Next i

            ' Fläche 3
            Text_Anzahl_Module_3.Text = CStr(.Anzahl_Module_3)
            For i = 0 To Auswahl_Himmelsrichtung_3.Items.Count - 1 Step 1
                If GetItemData(Auswahl_Himmelsrichtung_3, CInt(i)) = .Himmelsrichtung_3 Then
                    Auswahl_Himmelsrichtung_3.SelectedIndex = CInt(i)
                End If
            Next i
            Text_Neigung_3.Text = CStr(.Neigung_3)
            For i = 0 To Auswahl_Gebaeudeintegration_3.Items.Count - 1 Step 1
                If GetItemData(Auswahl_Gebaeudeintegration_3, CInt(i)) = .Gebaeudeintegration_3 Then
                    Auswahl_Gebaeudeintegration_3.SelectedIndex = CInt(i)
                End If
            Next i

            ' Speicher
            Check_Speicher_vorhanden.Checked = .Speicher_vorhanden
            Text_Speicherleistung.Text = CStr(.Speicherleistung)
        End With
    End Sub

    '===================================================================================
    ' Button Abbrechen: Dialog abbrechen
    '===================================================================================
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        ' Dialog schließen
        Me.Close()
    End Sub

    '===================================================================================
    ' Button OK: Daten speichern
    '===================================================================================
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        ' A cleared number box has empty text, which the conversions in Daten_speichern reject.
        For Each Feld As Control In {Text_Anzahl_Geschosse, Text_Flaeche_Modul, Text_Peakleistung_Modul, Text_Anzahl_Module_1, Text_Neigung_1,
                                     Text_Anzahl_Module_2, Text_Neigung_2, Text_Anzahl_Module_3, Text_Neigung_3, Text_Speicherleistung}
            ' Fields are checked in the listed order, and the first non-numeric one gets the
            ' focus. The dialog then stays open and nothing is written to the record. The
            ' free-text name is not checked, and the peak power box is checked even while
            ' disabled, so it must still hold a number.
            If Not IsNumeric(Feld.Text) Then
                MsgBox(MySprache(My.Settings.Meldung_Nur_Zahlen))
                Feld.Select()
                Exit Sub
            End If
        Next
        ' Daten schreiben
        Daten_speichern()

        ' Dialog schließen
        Me.Close()
    End Sub

    '===================================================================================
    'Sub zum Speichern der Daten
    '===================================================================================
    Private Sub Daten_speichern()
        ' Copies each control's value into VB_Allgemein.Photovoltaikanlage. It relies on Button_OK
        ' having checked the number boxes first, because CInt and CSng throw on text that is not a
        ' number.
        With VB_Allgemein.Photovoltaikanlage
            .Aktiv = Check_Aktiv.Checked
            .Bezeichnung = Text_Bezeichnung.Text

            ' Art der Verrechnung
            .Art_Verrechnung = GetItemData(Auswahl_PV_Art_Verrechnung, Auswahl_PV_Art_Verrechnung.SelectedIndex)
            ' CInt rounds to the nearest integer and, on a tie, to the even one: 2.4 gives 2, 2.5
            ' gives 2 and 3.5 gives 4. The floor count, the module counts and the tilts below are
            ' all stored this way.
            .Anzahl_Geschosse = CInt(Text_Anzahl_Geschosse.Text)
            ' CSng keeps the fraction, so a module area of 1.65 is stored as 1.65 rather than
            ' rounded.
            .Flaeche_Modul = CSng(Text_Flaeche_Modul.Text)

            ' Berechnung der Peakleistung
            .Berechnung_Peakleistung = GetItemData(Auswahl_Berechnung_Peakleistung, Auswahl_Berechnung_Peakleistung.SelectedIndex)
            ' Saved even when the box is disabled because the cell type method is chosen, so the
            ' last entered peak power stays in the record.
            .Peakleistung_Modul = CSng(Text_Peakleistung_Modul.Text)

            ' Technologie
            .Technologie = GetItemData(Auswahl_Technologie, Auswahl_Technologie.SelectedIndex)

            ' Zelltyp
            .Zelltyp = GetItemData(Auswahl_Zelltyp, Auswahl_Zelltyp.SelectedIndex)

            ' Installation
            .Anzahl_Module_1 = CInt(Text_Anzahl_Module_1.Text)
            ' The saved direction is the selected item's data, from -7 to 0, not its index: the
            ' fourth item, East, is saved as -4.
            .Himmelsrichtung_1 = GetItemData(Auswahl_Himmelsrichtung_1, Auswahl_Himmelsrichtung_1.SelectedIndex)
            .Neigung_1 = CInt(Text_Neigung_1.Text)
            .Gebaeudeintegration_1 = GetItemData(Auswahl_Gebaeudeintegration_1, Auswahl_Gebaeudeintegration_1.SelectedIndex)

            ' Installation
            .Anzahl_Module_2 = CInt(Text_Anzahl_Module_2.Text)
            .Himmelsrichtung_2 = GetItemData(Auswahl_Himmelsrichtung_2, Auswahl_Himmelsrichtung_2.SelectedIndex)
            .Neigung_2 = CInt(Text_Neigung_2.Text)
            .Gebaeudeintegration_2 = GetItemData(Auswahl_Gebaeudeintegration_2, Auswahl_Gebaeudeintegration_2.SelectedIndex)

            ' Installation
            .Anzahl_Module_3 = CInt(Text_Anzahl_Module_3.Text)
            .Himmelsrichtung_3 = GetItemData(Auswahl_Himmelsrichtung_3, Auswahl_Himmelsrichtung_3.SelectedIndex)
            .Neigung_3 = CInt(Text_Neigung_3.Text)
            .Gebaeudeintegration_3 = GetItemData(Auswahl_Gebaeudeintegration_3, Auswahl_Gebaeudeintegration_3.SelectedIndex)

            ' Speicher
            .Speicher_vorhanden = Check_Speicher_vorhanden.Checked
            ' CSng keeps the fraction of the storage capacity, so 7.5 stays 7.5.
            .Speicherleistung = CSng(Text_Speicherleistung.Text)

            ' Debug:
            If VB_Version.Entwicklung = True Then
                Debugwert_schreiben("'---------------------------------------------------")
                ' The name goes through the String overload, so it appears in double quotes while
                ' the numbers and flags below do not.
                Debugwert_schreiben(".Bezeichnung", .Bezeichnung)
                Debugwert_schreiben(".Aktiv", .Aktiv)
                Debugwert_schreiben("'---------------------------------------------------")

                ' Verrechnung
                Debugwert_schreiben(".Art_Verrechnung", .Art_Verrechnung)
                Debugwert_schreiben(".Anzahl_Geschosse", .Anzahl_Geschosse)
                Debugwert_schreiben("'---------------------------------------------------")

                ' Modul
                Debugwert_schreiben(".Flaeche_Modul", .Flaeche_Modul)

                Debugwert_schreiben(".Berechnung_Peakleistung", .Berechnung_Peakleistung)
                Debugwert_schreiben(".Peakleistung_Modul", .Peakleistung_Modul)
                Debugwert_schreiben(".Technologie", .Technologie)
                Debugwert_schreiben(".Zelltyp", .Zelltyp)
                Debugwert_schreiben("'---------------------------------------------------")

                ' Installation
                Debugwert_schreiben(".Anzahl_Module_1", .Anzahl_Module_1)
                Debugwert_schreiben(".Himmelsrichtung_1", .Himmelsrichtung_1)
                Debugwert_schreiben(".Neigung_1", .Neigung_1)
                Debugwert_schreiben(".Gebaeudeintegration_1", .Gebaeudeintegration_1)
                Debugwert_schreiben(".Anzahl_Module_2", .Anzahl_Module_2)
                Debugwert_schreiben(".Himmelsrichtung_2", .Himmelsrichtung_2)
                Debugwert_schreiben(".Neigung_2", .Neigung_2)
                Debugwert_schreiben(".Gebaeudeintegration_2", .Gebaeudeintegration_2)
                Debugwert_schreiben(".Anzahl_Module_3", .Anzahl_Module_3)
                Debugwert_schreiben(".Himmelsrichtung_3", .Himmelsrichtung_3)
                Debugwert_schreiben(".Neigung_3", .Neigung_3)
                Debugwert_schreiben(".Gebaeudeintegration_3", .Gebaeudeintegration_3)
                Debugwert_schreiben("'---------------------------------------------------")

                ' Speicher
                Debugwert_schreiben(".Speicher_vorhanden", .Speicher_vorhanden)
                Debugwert_schreiben(".Speicherleistung", .Speicherleistung)
                Debugwert_schreiben("'---------------------------------------------------")
            End If
        End With
    End Sub

    '===================================================================================
    ' Berechnung der Peakleistung
    '===================================================================================
    Private Sub Auswahl_Berechnung_Peakleistung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Berechnung_Peakleistung.SelectedIndexChanged
        ' Auswahl der Berechnung
        Select Case GetItemData(Auswahl_Berechnung_Peakleistung, Auswahl_Berechnung_Peakleistung.SelectedIndex)
            ' Data 0: the module's peak power is typed in directly, so the box and its label and
            ' unit are enabled and the cell type list is disabled.
            Case 0
                Label_Peakleistung_Modul.Enabled = True
                Einheit_Peakleistung_Modul.Enabled = True
                Text_Peakleistung_Modul.Enabled = True
                Label_Zelltyp.Enabled = False
                Auswahl_Zelltyp.Enabled = False

            ' Data 1: the peak power input is disabled and the cell type list enabled instead. Any
            ' other data value leaves both enabled states unchanged.
            Case 1
                Label_Peakleistung_Modul.Enabled = False
                Einheit_Peakleistung_Modul.Enabled = False
                Text_Peakleistung_Modul.Enabled = False
                Label_Zelltyp.Enabled = True
                Auswahl_Zelltyp.Enabled = True
        End Select
    End Sub

#Region "Debugausgabe"

    '===================================================================================
    'Debugausgabe
    '===================================================================================
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As String)
        ' The overload is picked at compile time from the static type of the value. This one wraps
        ' the value in Chr(34) quotes, printing for example .Bezeichnung = "Anlage 1".
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Chr(34) & Wert & Chr(34))
    End Function
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Single)
        ' The number is joined as text using the current culture, so a Single of 1.5 prints as 1,5
        ' under a German culture.
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Integer)
        ' Integers print without quotes, for example .Himmelsrichtung_1 = -5.
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    Public Function Debugwert_schreiben(ByVal Variable As String, ByVal Wert As Boolean)
        ' Booleans print as True or False without quotes.
        System.Diagnostics.Debug.WriteLine(Variable & " = " & Wert)
    End Function
    Public Function Debugwert_schreiben(ByVal Variable As String)
        ' The single-argument form writes the text as it is. Daten_speichern uses it for the
        ' dashed separator lines between field groups.
        System.Diagnostics.Debug.WriteLine(Variable)
    End Function
#End Region

End Class
