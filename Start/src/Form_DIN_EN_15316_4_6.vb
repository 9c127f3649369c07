' Edits the stored photovoltaic system settings in VB_Allgemein.Photovoltaikanlage through a
' dialog. The constructor fills the two choice lists, tags each entry with a stored code, styles
' the form and sets the captions through MySprache. Load then copies the stored values into the
' controls. OK checks the number fields and writes the values back through Daten_speichern before
' closing. Cancel closes without writing, so the stored values are left unchanged.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_DIN_EN_15316_4_6

    ''' <summary>
    ''' The lists are filled here because the Load handler searches their entries, and Load only
    ''' runs after construction.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        GroupBoxStyle(VB_Version.Optik, Group_Modul)
        GroupBoxStyle(VB_Version.Optik, Group_Installation)

        ' Each SetItemData addresses the index that the Add just before it created, so every
        ' Add/SetItemData pair must stay together and in this order. The codes run from -7 at
        ' index 0 up to 0 at index 7. That code, not the index or the caption, is what gets
        ' stored.
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        SetItemData(Auswahl_Himmelsrichtung, 0, -7)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Himmelsrichtung, 1, -6)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Himmelsrichtung, 2, -5)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Himmelsrichtung, 3, -4)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Himmelsrichtung, 4, -3)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Himmelsrichtung, 5, -2)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Himmelsrichtung, 6, -1)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Himmelsrichtung, 7, 0)

        ' The codes here equal the indices 0 to 2.
        Auswahl_Gebaeudeintegration.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_0))
        SetItemData(Auswahl_Gebaeudeintegration, 0, 0)
        Auswahl_Gebaeudeintegration.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_1))
        SetItemData(Auswahl_Gebaeudeintegration, 1, 1)
        Auswahl_Gebaeudeintegration.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudeintegration_2))
        SetItemData(Auswahl_Gebaeudeintegration, 2, 2)


        Group_Modul.Text = MySprache(My.Settings.Beschriftung_Produktdaten_Modul)
        Group_Installation.Text = MySprache(My.Settings.Beschriftung_Installation_Modul)
        Label_Photovoltaikanlage_verwenden.Text = MySprache(My.Settings.Beschriftung_Photovoltaikanlage_verwenden)
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Anzahl_Module.Text = MySprache(My.Settings.Beschriftung_Anzahl_Module)
        Label_Flaeche_Modul.Text = MySprache(My.Settings.Beschriftung_Flaeche_Modul)
        Label_Peakleistung_Modul.Text = MySprache(My.Settings.Beschriftung_Peakleistung_Modul)
        Label_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Gebaeudeintegration.Text = MySprache(My.Settings.Beschriftung_Gebaeudeintegration)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
    End Sub

    Private Sub Form_DIN_EN_15316_4_6_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim i As Single

        With VB_Allgemein.Photovoltaikanlage
            Check_Aktiv.Checked = .Aktiv
            Text_Bezeichnung.Text = .Bezeichnung
            Text_Anzahl_Module.Text = CStr(.Anzahl_Module_1)
            Text_Flaeche_Modul.Text = CStr(.Flaeche_Modul)
            Text_Peakleistung_Modul.Text = CStr(.Peakleistung_Modul)

            ' The stored value is a code, not an index, so each entry's data is compared with it.
            ' A stored -5, for example, selects index 2. If no entry matches, the selection is
            ' left unchanged.
            For i = 0 To CSng(Auswahl_Himmelsrichtung.Items.Count - 1)
                If GetItemData(Auswahl_Himmelsrichtung, CInt(i)) = .Himmelsrichtung_1 Then Auswahl_Himmelsrichtung.SelectedIndex = CInt(i)
            Next

            Text_Neigung.Text = CStr(.Neigung_1)

            ' This uses the same code matching as the direction list.
            For i = 0 To CSng(Auswahl_Gebaeudeintegration.Items.Count - 1)
                If GetItemData(Auswahl_Gebaeudeintegration, CInt(i)) = .Gebaeudeintegration_1 Then Auswahl_Gebaeudeintegration.SelectedIndex = CInt(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Nothing is written back here, so any edits in the dialog are discarded.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub

    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_OK.Click
        ' A cleared number box has empty text, which the conversions in Daten_speichern reject.
        For Each Feld As Control In {Text_Anzahl_Module, Text_Flaeche_Modul, Text_Peakleistung_Modul, Text_Neigung}
            ' The loop stops at the first field in array order that is not numeric and puts the
            ' focus there. Bezeichnung is not checked because it is stored as plain text.
            If Not IsNumeric(Feld.Text) Then
                MsgBox(MySprache(My.Settings.Meldung_Nur_Zahlen))
                Feld.Select()
                Exit Sub
            End If
        Next
        Daten_speichern()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The caller must validate the number fields first, because the conversions below throw on
    ''' text that is not numeric.
    ''' </summary>
    Private Sub Daten_speichern()
        With VB_Allgemein.Photovoltaikanlage
            .Aktiv = Check_Aktiv.Checked
            .Bezeichnung = Text_Bezeichnung.Text
            ' CInt rounds instead of rejecting fractions. For example, "12.7" becomes 13, and
            ' halves go to the even number, so "2.5" becomes 2.
            .Anzahl_Module_1 = CInt(Text_Anzahl_Module.Text)
            .Flaeche_Modul = CSng(Text_Flaeche_Modul.Text)
            .Peakleistung_Modul = CSng(Text_Peakleistung_Modul.Text)
            ' The entry's code is stored rather than its index, matching the lookup done in Load.
            .Himmelsrichtung_1 = GetItemData(Auswahl_Himmelsrichtung, Auswahl_Himmelsrichtung.SelectedIndex)
            ' As with the module count, a fractional tilt is rounded by CInt.
            .Neigung_1 = CInt(Text_Neigung.Text)
            .Gebaeudeintegration_1 = GetItemData(Auswahl_Gebaeudeintegration, Auswahl_Gebaeudeintegration.SelectedIndex)
        End With
    End Sub

End Class
