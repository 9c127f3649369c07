Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Arcon_XML_Import
    Inherits System.Windows.Forms.Form

    'Fügt die gelesenen Bauteilaufbauten in die Comboboxen ein zum späteren ablegen
    Private Sub Auswahl_fuellen()

        Dim Zaehler_Liste As Integer
        Dim Zaehler As Integer

        'Entleert die Comboboxen
        Auswahl_Wand_Bauteilaufbau_zuweisen.Items.Clear()
        Auswahl_Sohle_Bauteilaufbau_zuweisen.Items.Clear()
        Auswahl_Decke_Bauteilaufbau_zuweisen.Items.Clear()
        Auswahl_Dach_Bauteilaufbau_zuweisen.Items.Clear()
        Auswahl_Abseite_Bauteilaufbau_zuweisen.Items.Clear()
        Auswahl_Keller_Bauteilaufbau_zuweisen.Items.Clear()

        'Trägt die keine Auswahl ein und setzt den Wert auf keine Auswahl (0)
        Call Auswahl_Wand_Bauteilaufbau_zuweisen.Items.Add("keine Auswahl")
        Call VB6.SetItemData(Auswahl_Wand_Bauteilaufbau_zuweisen, 0, 0)
        Call Auswahl_Sohle_Bauteilaufbau_zuweisen.Items.Add("keine Auswahl")
        Call VB6.SetItemData(Auswahl_Sohle_Bauteilaufbau_zuweisen, 0, 0)
        Call Auswahl_Decke_Bauteilaufbau_zuweisen.Items.Add("keine Auswahl")
        Call VB6.SetItemData(Auswahl_Decke_Bauteilaufbau_zuweisen, 0, 0)
        Call Auswahl_Dach_Bauteilaufbau_zuweisen.Items.Add("keine Auswahl")
        Call VB6.SetItemData(Auswahl_Dach_Bauteilaufbau_zuweisen, 0, 0)
        Call Auswahl_Abseite_Bauteilaufbau_zuweisen.Items.Add("keine Auswahl")
        Call VB6.SetItemData(Auswahl_Abseite_Bauteilaufbau_zuweisen, 0, 0)
        Call Auswahl_Keller_Bauteilaufbau_zuweisen.Items.Add("keine Auswahl")
        Call VB6.SetItemData(Auswahl_Keller_Bauteilaufbau_zuweisen, 0, 0)

        'Einträge für die Bauteilauswahl befüllen
        Zaehler_Liste = Zaehler_Liste + 1
        ' Element 0 of the component array is never listed. Loop bound and array must agree on the
        ' count.
        For Zaehler = 1 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Bauteil(Zaehler)
                If .Bauteil_ID <> 0 Then
                    With VB_Importbauteil_Bauteil(Zaehler)

                        'Befüllen
                        Call Auswahl_Wand_Bauteilaufbau_zuweisen.Items.Add(.Bezeichnung)
                        ' ItemData maps the list position to the array index of the component.
                        ' Because entries with Bauteil_ID 0 are skipped, the two can differ: if
                        ' component 2 is empty, component 3 sits at list position 2 with ItemData
                        ' 3.
                        Call VB6.SetItemData(Auswahl_Wand_Bauteilaufbau_zuweisen, Zaehler_Liste, Zaehler)
                        Call Auswahl_Sohle_Bauteilaufbau_zuweisen.Items.Add(.Bezeichnung)
                        Call VB6.SetItemData(Auswahl_Sohle_Bauteilaufbau_zuweisen, Zaehler_Liste, Zaehler)
                        Call Auswahl_Decke_Bauteilaufbau_zuweisen.Items.Add(.Bezeichnung)
                        Call VB6.SetItemData(Auswahl_Decke_Bauteilaufbau_zuweisen, Zaehler_Liste, Zaehler)
                        Call Auswahl_Dach_Bauteilaufbau_zuweisen.Items.Add(.Bezeichnung)
                        Call VB6.SetItemData(Auswahl_Dach_Bauteilaufbau_zuweisen, Zaehler_Liste, Zaehler)
                        Call Auswahl_Abseite_Bauteilaufbau_zuweisen.Items.Add(.Bezeichnung)
                        Call VB6.SetItemData(Auswahl_Abseite_Bauteilaufbau_zuweisen, Zaehler_Liste, Zaehler)
                        Call Auswahl_Keller_Bauteilaufbau_zuweisen.Items.Add(.Bezeichnung)
                        Call VB6.SetItemData(Auswahl_Keller_Bauteilaufbau_zuweisen, Zaehler_Liste, Zaehler)
                        Zaehler_Liste = Zaehler_Liste + 1
                    End With
                End If
            End With
        Next Zaehler

        'Die Auswahl auf den ersten Eintrag stellen
        Auswahl_Wand_Bauteilaufbau_zuweisen.SelectedIndex = 0
        Auswahl_Sohle_Bauteilaufbau_zuweisen.SelectedIndex = 0
        Auswahl_Decke_Bauteilaufbau_zuweisen.SelectedIndex = 0
        Auswahl_Dach_Bauteilaufbau_zuweisen.SelectedIndex = 0
        Auswahl_Abseite_Bauteilaufbau_zuweisen.SelectedIndex = 0
        Auswahl_Keller_Bauteilaufbau_zuweisen.SelectedIndex = 0

    End Sub

    'Sucht die zu den Räumen gehörenden Zonen heraus, errechnet die Räume je Zone und steckt diese ins die Zone
    Private Sub Zonen_berechnen()

        ' The counter is a Single used as an array index and is converted to Integer on each
        ' access.
        Dim ZV As Single

        'Setzt die Aueinmalige Variable des Summenvolumens
        With VB_Importbauteil_Zone(0)
            ' Entry 0 collects rooms without a zone. Zone_ID -1 keeps it apart from imported
            ' zones, and it is included in every zone loop below.
            .Bezeichnung = "Räume ohne Zuordnung"
            .Zone_ID = -1
        End With

        'Setzt die Variablen für die Zonen auf 0
        For ZV = 0 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Zone(ZV)
                .Bruttoflaeche = 0
                .Nettoflaeche = 0
                .Bruttovolumen = 0
                .Nettovolumen = 0
            End With
        Next ZV

        'Durchläuft die Räume und rechnet sie auf die Zone zusammen
        For ZV = 0 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Raum(ZV)
                ' Slots with Raum_ID 0 are empty and are not counted.
                If .Raum_ID <> 0 Then

                    'Bruttofläche auf zone berechnen
                    VB_Importbauteil_Zone(.Zone).Bruttoflaeche = VB_Importbauteil_Zone(.Zone).Bruttoflaeche + .Bruttoflaeche

                    'Nettofläche auf zone berechnen
                    VB_Importbauteil_Zone(.Zone).Nettoflaeche = VB_Importbauteil_Zone(.Zone).Nettoflaeche + .Nettoflaeche

                    'Bruttovolumen auf zone berechnen
                    VB_Importbauteil_Zone(.Zone).Bruttovolumen = VB_Importbauteil_Zone(.Zone).Bruttovolumen + .Bruttovolumen

                    'Nettovolumen auf zone berechnen
                    VB_Importbauteil_Zone(.Zone).Nettovolumen = VB_Importbauteil_Zone(.Zone).Nettovolumen + .Nettovolumen

                End If
            End With
        Next ZV

        'Summiert die Nicht-Beheizten Zonen zum Bruttovolumen zusammen
        VB_Import_Bruttovolumen = 0
        For ZV = 0 To VB_Importbauteil_Anzahl
            With VB_Importbauteil_Zone(ZV)
                If .Beheizt = False Then
                    VB_Import_Bruttovolumen = VB_Import_Bruttovolumen + .Bruttovolumen

                End If
            End With
        Next ZV
    End Sub

    'Erstellt ein Listview Item für die Bauteilaufbauten
    Function ListViewItem_Bauteilaufbau(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal UWert As Single, ByVal BauteilID As Long) As ListViewItem

        ' The order of the Add calls fixes the column order of the row. It must stay in step with
        ' the columns of the list it is added to.
        ListViewItem_Bauteilaufbau = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Bauteilaufbau.Text = Nr
        With ListViewItem_Bauteilaufbau.SubItems
            .Add(Bezeichnung)
            ' U-values are shown with three decimals. Areas and volumes elsewhere use two.
            .Add(FormatNumber(UWert, 3))
            ' Group digits are off so IDs show without thousands separators, e.g. 12345 and not
            ' 12.345, which keeps the text usable as a number.
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Bauteilaufbau.Checked = True

        ' Name is the key for lookups in ListView.Items by key. Two rows with the same Nr share a
        ' key, and a key lookup finds only the first one.
        ListViewItem_Bauteilaufbau.Name = Nr

    End Function

    'Erstellt ein Listview Item für Zonen
    Function ListViewItem_Zone(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Nettoflaeche As Single, ByVal Nettovolumen As Single, ByVal Bruttoflaeche As _
    Single, ByVal Bruttovolumen As Single, ByVal BauteilID As Long) As ListViewItem

        ListViewItem_Zone = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Zone.Text = Nr
        With ListViewItem_Zone.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Nettoflaeche, 2))
            .Add(FormatNumber(Nettovolumen, 2))
            .Add(FormatNumber(Bruttoflaeche, 2))
            .Add(FormatNumber(Bruttovolumen, 2))
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Zone.Checked = True

        ListViewItem_Zone.Name = Nr

    End Function

    'Erstellt ein Listview Item für Räume
    Function ListViewItem_Raum(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Nettoflaeche As Single, ByVal Nettovolumen As Single, ByVal Bruttoflaeche As _
    Single, ByVal Bruttovolumen As Single, ByVal Geschoss_Name As String, ByVal Zone_Name As _
    String, ByVal BauteilID As Long) As ListViewItem

        ListViewItem_Raum = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Raum.Text = Nr
        With ListViewItem_Raum.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Nettoflaeche, 2))
            .Add(FormatNumber(Nettovolumen, 2))
            .Add(FormatNumber(Bruttoflaeche, 2))
            .Add(FormatNumber(Bruttovolumen, 2))
            .Add(Geschoss_Name)
            .Add(Zone_Name)
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Raum.Checked = True

        ListViewItem_Raum.Name = Nr
    End Function


    'Erstellt ein Listview Item für Wände
    Function ListViewItem_Wand(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Flaeche As Single, ByVal Himmelsrichtung As String, ByVal UWert As Single,
    ByVal BauteilID As Long, ByVal SegmentID As Single, ByVal Raum_Name As String,
    ByVal Geschoss_Name As String) As ListViewItem

        ListViewItem_Wand = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Wand.Text = Nr
        With ListViewItem_Wand.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(Himmelsrichtung)
            .Add(FormatNumber(UWert, 3))
            ' Room and storey come before the component ID here, although the parameter list has
            ' BauteilID first.
            .Add(Raum_Name)
            .Add(Geschoss_Name)
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
            ' SegmentID is a Single but is shown with no decimals, so a fractional value is
            ' rounded for display.
            .Add(FormatNumber(SegmentID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Wand.Checked = True

        ListViewItem_Wand.Name = Nr
    End Function

    'Erstellt ein Listview Item für Fenster
    Function ListViewItem_Fenster(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Flaeche As Single, ByVal Breite As Single, ByVal Hoehe As Single,
    ByVal Bruestung As Single, ByVal UWert As Single, ByVal Gwert As Single,
    ByVal Wand_Name As String, ByVal BauteilID As Long, ByVal Raum_Name As String,
    ByVal Geschoss_Name As String) As ListViewItem

        ListViewItem_Fenster = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Fenster.Text = Nr
        With ListViewItem_Fenster.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(Breite, 2))
            .Add(FormatNumber(Hoehe, 2))
            .Add(FormatNumber(Bruestung, 2))
            .Add(FormatNumber(UWert, 3))
            .Add(FormatNumber(Gwert, 2))
            ' Room and storey are added before the wall name, unlike the parameter order.
            .Add(Raum_Name)
            .Add(Geschoss_Name)
            .Add(Wand_Name)
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Fenster.Checked = True

        ListViewItem_Fenster.Name = Nr
    End Function

    'Erstellt ein Listview Item für Decken
    Function ListViewItem_Decke(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Flaeche As Single, ByVal UWert As Single, ByVal Raum_Name As String,
    ByVal Geschoss_Name As String, ByVal BauteilID As Long) As ListViewItem

        ListViewItem_Decke = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Decke.Text = Nr
        With ListViewItem_Decke.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(UWert, 3))
            .Add(Raum_Name)
            .Add(Geschoss_Name)
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Decke.Checked = True

        ListViewItem_Decke.Name = Nr
    End Function

    'Erstellt ein Listview Item für Sohle/Bodenplatte
    Function ListViewItem_Sohle(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Flaeche As Single, ByVal UWert As Single, ByVal BauteilID As Long) As ListViewItem

        ListViewItem_Sohle = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Sohle.Text = Nr
        With ListViewItem_Sohle.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(UWert, 3))
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Sohle.Checked = True

        ListViewItem_Sohle.Name = Nr
    End Function

    'Erstellt ein Listview Item für Dächer
    Function ListViewItem_Dach(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Flaeche As Single, ByVal UWert As Single, ByVal Himmelsrichtung As String,
    ByVal Neigung As Single, ByVal BauteilID As Long) As ListViewItem

        ListViewItem_Dach = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Dach.Text = Nr
        With ListViewItem_Dach.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(UWert, 3))
            .Add(Himmelsrichtung)
            ' The slope is shown with one decimal.
            .Add(FormatNumber(Neigung, 1))
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Dach.Checked = True

        ListViewItem_Dach.Name = Nr
    End Function

    'Erstellt ein Listview Item für Dachflächenfenster
    Function ListViewItem_DachFenster(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Flaeche As Single, ByVal Breite As Single, ByVal Hoehe As Single,
    ByVal Bruestung As Single, ByVal UWert As Single, ByVal GWert As Single,
    ByVal Dach_Name As String, ByVal BauteilID As Long) As ListViewItem

        ListViewItem_DachFenster = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_DachFenster.Text = Nr
        With ListViewItem_DachFenster.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(Breite, 2))
            .Add(FormatNumber(Hoehe, 2))
            .Add(FormatNumber(Bruestung, 2))
            .Add(FormatNumber(UWert, 3))
            .Add(FormatNumber(GWert, 2))
            ' The roof name takes the place that holds room, storey and wall for windows.
            .Add(Dach_Name)
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_DachFenster.Checked = True

        ListViewItem_DachFenster.Name = Nr
    End Function

    'Erstellt ein Listview Item für Abseite
    Function ListViewItem_Abseite(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Flaeche As Single, ByVal UWert As Single, ByVal Himmelsrichtung As String,
    ByVal BauteilID As Long, ByVal SegmentID As Long, ByVal Raum_Name As String,
    ByVal Geschoss As String) As ListViewItem

        ListViewItem_Abseite = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Abseite.Text = Nr
        With ListViewItem_Abseite.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(UWert, 3))
            .Add(Himmelsrichtung)
            .Add(Raum_Name)
            .Add(Geschoss)
            ' Both IDs come last, component ID before segment ID, as in the wall row.
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
            .Add(FormatNumber(SegmentID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Abseite.Checked = True

        ListViewItem_Abseite.Name = Nr
    End Function

    'Erstellt ein Listview Item für Kellerwände
    Function ListViewItem_Keller(ByVal Nr As Integer, ByVal Bezeichnung As String,
    ByVal Flaeche As Single, ByVal UWert As Single, ByVal Himmelsrichtung As String,
    ByVal BauteilID As Long, ByVal SegmentID As Long, ByVal Raum_Name As String,
    ByVal Geschoss As String) As ListViewItem

        ListViewItem_Keller = New ListViewItem

        'Einfügen der Nummer in die erste Spalte
        ListViewItem_Keller.Text = Nr
        With ListViewItem_Keller.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(UWert, 3))
            .Add(Himmelsrichtung)
            .Add(Raum_Name)
            .Add(Geschoss)
            ' Same column layout as the row for Abseite.
            .Add(FormatNumber(BauteilID, 0, , , TriState.False))
            .Add(FormatNumber(SegmentID, 0, , , TriState.False))
        End With

        'Fügt das Feld als Markiert ein
        ListViewItem_Keller.Checked = True

        ListViewItem_Keller.Name = Nr
    End Function
End Class
