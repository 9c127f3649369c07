' Copies chosen groups of properties from one window record onto other records of the same kind,
' which the user picks in a list where every row starts checked. The constructor stores the source
' index and the kind (0 for VB_BT_Fenster, 1 for VB_BT_Dachfenster) and sets the captions. Load
' starts Timer1, and its first tick builds the list columns and groups and then fills the rows.
' Button_Uebertragen walks the checked rows, copies the field groups enabled by the three check
' boxes from the source record to each target, runs Alles_Berechnen and rebuilds the list. The
' source record is never listed, so it can never be a target.
Imports Start.Modul_Berechnung
Imports Start.Modul_Datenbank_Suchen
Imports Start.Modul_Sprache
Imports Start.Modul_Variablen
Imports Start.Modul_Version
Imports Start.Modul_Datenbank_Suchen_Verglasung
Imports Start.Modul_Datenbank_Suchen_Fenster
Imports Infragistics.Win

Public Class Form_Bauteil_Fenster_Uebertragen

    ''' <summary>
    ''' Kind of record being edited: 0 selects the VB_BT_Fenster array and 1 the VB_BT_Dachfenster
    ''' array; any other value leaves the list empty and makes the transfer a no-op.
    ''' </summary>
    Dim VB_Typ As Single
    ''' <summary>
    ''' Index of the source record; it is compared with the loop index and used directly as an array
    ''' index, so it must hold a whole number within the array.
    ''' </summary>
    Dim VB_Nummer As Single

    Public Sub New(Nummer As Single, Typ As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Any exception here is only shown in a message box, so the form still opens with whatever
        ' captions were set before the failure.
        Try
            VB_Typ = Typ
            VB_Nummer = Nummer

            ' One caption covers both glazing and frame, joined with "/", because the check box
            ' below it copies both groups together.
            Label_UWert.Text = MySprache(My.Settings.Beschriftung_Verglasung) & "/" & MySprache(My.Settings.Beschriftung_Rahmen)
            Label_Zuordnung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
            Label_Verschattung.Text = MySprache(My.Settings.Beschriftung_Verschattung)

            FormHintergrundFarbe(VB_Version.Optik, Me)
            GroupBoxStyle(VB_Version.Optik, Group_Bauteile_Uebersicht)
            GroupBoxStyle(VB_Version.Optik, Group_Uebertragen)

            Group_Bauteile_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Bauteile)
            Group_Uebertragen.Text = MySprache(My.Settings.Beschriftung_Uebertragen)

            Button_Uebertragen.Text = MySprache(My.Settings.Beschriftung_Uebertragen)


            Button_Uebertragen.Text = MySprache(My.Settings.Beschriftung_Uebertragen)

            Button_OK.Text = MySprache(My.Settings.Beschriftung_OK)
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    Private Sub Form_Bauteil_Fenster_Uebertragen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The list is not built here; Timer1_Tick builds it after Load has returned.
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping the timer first makes the tick fire only once, so the columns and rows are
        ' built a single time for each opening of the form.
        Timer1.Stop()
        Tabellen_Abmessung()
    End Sub


    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Try

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

        ' Close runs even if the Try block fails; nothing is written here, because
        ' Button_Uebertragen has already applied any transfers.
        Close()

    End Sub

    Private Sub Tabellen_Abmessung()

        With ListView_Bauteile

            .CheckBoxes = True

            ' Items are removed before the columns and groups are rebuilt, so no row refers to a
            ' group that is about to be cleared.
            .Items.Clear()

            With .Columns

                .Clear()

                .Add("", 30, HorizontalAlignment.Center)
                ' The name column takes the space the other columns leave: they use 30+100+80*3 =
                ' 370 pixels. For example, an MDI_Breite of 1200 gives 1200-715-15 = 470.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), CInt(VB_Version.MDI_Breite - 715 - 15), HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_Himmelsrichtung), 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_UWert), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_GWert), 80, HorizontalAlignment.Center)

            End With

            With .Groups

                .Clear()

                ' ListViewItem_Bauteile looks groups up by position, so this order matters: index
                ' 0 holds the rows for kind 0 and index 1 the rows for kind 1. The keys are not
                ' used for lookup.
                .Add("Key3", MySprache(My.Settings.Beschriftung_Oeffnung))
                .Add("Key7", MySprache(My.Settings.Beschriftung_Dachfenster))
            End With

        End With

        ListView_Bauteile_fuellen()

    End Sub

    Private Sub ListView_Bauteile_fuellen()

        'kompletten Bildschirm/Ansicht sperren
        ListView_Bauteile.BeginUpdate()

        ' The items are copied into an array first, so removing them does not change the
        ' collection being enumerated. BeginUpdate and EndUpdate prevent redrawing while the list
        ' is emptied and refilled.
        For Each item As ListViewItem In ListView_Bauteile.Items.Cast(Of ListViewItem)().ToArray()
            item.Remove()
        Next

        Dim Typ_neu As Single

        Select Case VB_Typ
            Case 0
                Typ_neu = 0
                'Aktuelle Baulich
                For Index = 1 To VB_Anzahl_BT_Fenster

                    With VB_BT_Fenster(Index)
                        ' Slots with an empty designation are skipped, and so is the source slot.
                        ' Example: with 4 windows, VB_Nummer 2 and slot 3 unnamed, rows appear
                        ' only for 1 and 4.
                        If .Bezeichnung <> "" Then
                            If Index <> VB_Nummer Then
                                ListView_Bauteile.Items.Add(ListViewItem_Bauteile(Index, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche, .UWert_Gesamt, .GWert_Gesamt, Typ_neu, "Fenster"))
                            End If
                        End If
                    End With

                Next

            Case 1
                Typ_neu = 1
                'Aktuelle Baulich

                For Index = 1 To VB_Anzahl_BT_Dachfenster

                    With VB_BT_Dachfenster(Index)
                        ' The same filter as for windows, applied to the roof-window array up to
                        ' VB_Anzahl_BT_Dachfenster.
                        If .Bezeichnung <> "" Then
                            If Index <> VB_Nummer Then
                                ListView_Bauteile.Items.Add(ListViewItem_Bauteile(Index, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche, .UWert_Gesamt, .GWert_Gesamt, Typ_neu, "Dachfenster"))
                            End If
                        End If
                    End With

                Next

        End Select

        ListView_Bauteile.EndUpdate()

    End Sub

    Private Sub Button_Uebertragen_Click(sender As Object, e As EventArgs) Handles Button_Uebertragen.Click

        ' Target index, read back from the row's Name, which holds the array index as text.
        Dim Nummer_Stamm As Integer

        For Each item As ListViewItem In ListView_Bauteile.Items

            If item.Checked = True Then

                ' The Tag set in ListViewItem_Bauteile decides which array is written. The source
                ' is always VB_Nummer in that same array, so records of different kinds are never
                ' mixed.
                Select Case item.Tag
                    Case "Fenster"
                        Nummer_Stamm = item.Name

                        ' Glazing, frame, spacer, calculation method and manufacturer values are
                        ' copied as one block, so a target never ends up with a new glazing and an
                        ' old calculation basis.
                        If Check_Verglasung_Rahmen.Checked = True Then
                            VB_BT_Fenster(Nummer_Stamm).Verglasung_Auswahl = VB_BT_Fenster(VB_Nummer).Verglasung_Auswahl
                            VB_BT_Fenster(Nummer_Stamm).Verglasung = VB_BT_Fenster(VB_Nummer).Verglasung
                            VB_BT_Fenster(Nummer_Stamm).Rahmen_Auswahl = VB_BT_Fenster(VB_Nummer).Rahmen_Auswahl
                            VB_BT_Fenster(Nummer_Stamm).Rahmen = VB_BT_Fenster(VB_Nummer).Rahmen
                            VB_BT_Fenster(Nummer_Stamm).Abstandshalter_Auswahl = VB_BT_Fenster(VB_Nummer).Abstandshalter_Auswahl
                            VB_BT_Fenster(Nummer_Stamm).Abstandshalter = VB_BT_Fenster(VB_Nummer).Abstandshalter
                            VB_BT_Fenster(Nummer_Stamm).Berechnungsart = VB_BT_Fenster(VB_Nummer).Berechnungsart
                            VB_BT_Fenster(Nummer_Stamm).Herstellerwerte_UWert = VB_BT_Fenster(VB_Nummer).Herstellerwerte_UWert
                            VB_BT_Fenster(Nummer_Stamm).Herstellerwerte_GWert = VB_BT_Fenster(VB_Nummer).Herstellerwerte_GWert
                            VB_BT_Fenster(Nummer_Stamm).Herstellerwerte_TD65 = VB_BT_Fenster(VB_Nummer).Herstellerwerte_TD65
                        End If

                        ' Orientation and tilt are copied together.
                        If Check_Zuordnung.Checked = True Then
                            VB_BT_Fenster(Nummer_Stamm).Himmelsrichtung = VB_BT_Fenster(VB_Nummer).Himmelsrichtung
                            VB_BT_Fenster(Nummer_Stamm).Neigung = VB_BT_Fenster(VB_Nummer).Neigung
                        End If

                        ' Sun-protection type, standard shading and all four shading factors are
                        ' copied together.
                        If Check_Verschattung.Checked = True Then
                            VB_BT_Fenster(Nummer_Stamm).Sonnenschutz_Art = VB_BT_Fenster(VB_Nummer).Sonnenschutz_Art
                            VB_BT_Fenster(Nummer_Stamm).Sonnenschutz_Typ = VB_BT_Fenster(VB_Nummer).Sonnenschutz_Typ

                            VB_BT_Fenster(Nummer_Stamm).Verschattung_Standard = VB_BT_Fenster(VB_Nummer).Verschattung_Standard

                            VB_BT_Fenster(Nummer_Stamm).Faktor_F_h = VB_BT_Fenster(VB_Nummer).Faktor_F_h
                            VB_BT_Fenster(Nummer_Stamm).Faktor_F_o = VB_BT_Fenster(VB_Nummer).Faktor_F_o
                            VB_BT_Fenster(Nummer_Stamm).Faktor_F_f = VB_BT_Fenster(VB_Nummer).Faktor_F_f
                            VB_BT_Fenster(Nummer_Stamm).Faktor_FF = VB_BT_Fenster(VB_Nummer).Faktor_FF
                        End If

                    Case "Dachfenster"
                        Nummer_Stamm = item.Name

                        If Check_Verglasung_Rahmen.Checked = True Then
                            VB_BT_Dachfenster(Nummer_Stamm).Verglasung_Auswahl = VB_BT_Dachfenster(VB_Nummer).Verglasung_Auswahl
                            VB_BT_Dachfenster(Nummer_Stamm).Verglasung = VB_BT_Dachfenster(VB_Nummer).Verglasung
                            VB_BT_Dachfenster(Nummer_Stamm).Rahmen_Auswahl = VB_BT_Dachfenster(VB_Nummer).Rahmen_Auswahl
                            VB_BT_Dachfenster(Nummer_Stamm).Rahmen = VB_BT_Dachfenster(VB_Nummer).Rahmen
                            VB_BT_Dachfenster(Nummer_Stamm).Abstandshalter_Auswahl = VB_BT_Dachfenster(VB_Nummer).Abstandshalter_Auswahl
                            VB_BT_Dachfenster(Nummer_Stamm).Abstandshalter = VB_BT_Dachfenster(VB_Nummer).Abstandshalter
                            VB_BT_Dachfenster(Nummer_Stamm).Berechnungsart = VB_BT_Dachfenster(VB_Nummer).Berechnungsart
                            VB_BT_Dachfenster(Nummer_Stamm).Herstellerwerte_UWert = VB_BT_Dachfenster(VB_Nummer).Herstellerwerte_UWert
                            VB_BT_Dachfenster(Nummer_Stamm).Herstellerwerte_GWert = VB_BT_Dachfenster(VB_Nummer).Herstellerwerte_GWert
                            VB_BT_Dachfenster(Nummer_Stamm).Herstellerwerte_TD65 = VB_BT_Dachfenster(VB_Nummer).Herstellerwerte_TD65
                        End If

                        If Check_Zuordnung.Checked = True Then
                            VB_BT_Dachfenster(Nummer_Stamm).Himmelsrichtung = VB_BT_Dachfenster(VB_Nummer).Himmelsrichtung
                            VB_BT_Dachfenster(Nummer_Stamm).Neigung = VB_BT_Dachfenster(VB_Nummer).Neigung
                        End If

                        If Check_Verschattung.Checked = True Then
                            VB_BT_Dachfenster(Nummer_Stamm).Sonnenschutz_Art = VB_BT_Dachfenster(VB_Nummer).Sonnenschutz_Art
                            VB_BT_Dachfenster(Nummer_Stamm).Sonnenschutz_Typ = VB_BT_Dachfenster(VB_Nummer).Sonnenschutz_Typ
                            VB_BT_Dachfenster(Nummer_Stamm).Verschattung_Standard = VB_BT_Dachfenster(VB_Nummer).Verschattung_Standard
                            VB_BT_Dachfenster(Nummer_Stamm).Faktor_F_h = VB_BT_Dachfenster(VB_Nummer).Faktor_F_h
                            VB_BT_Dachfenster(Nummer_Stamm).Faktor_F_o = VB_BT_Dachfenster(VB_Nummer).Faktor_F_o
                            VB_BT_Dachfenster(Nummer_Stamm).Faktor_F_f = VB_BT_Dachfenster(VB_Nummer).Faktor_F_f
                            VB_BT_Dachfenster(Nummer_Stamm).Faktor_FF = VB_BT_Dachfenster(VB_Nummer).Faktor_FF
                        End If

                End Select
            End If

        Next

        ' The recalculation runs before the rebuild, so the area and the U and g values shown
        ' afterwards are read from the records after Alles_Berechnen has run.
        Alles_Berechnen()

        ' The rebuild checks every row again, because ListViewItem_Bauteile always sets Checked; a
        ' second click copies to all rows unless the user unchecks some.
        ListView_Bauteile_fuellen()

    End Sub


    Private Sub ListView_Bauteile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Bauteile.SelectedIndexChanged

        If Not ListView_Bauteile.SelectedItems Is Nothing Then
            If ListView_Bauteile.SelectedItems.Count > 0 Then
                For Each item As ListViewItem In ListView_Bauteile.SelectedItems

                Next

            End If
        End If

    End Sub


    ''' <summary>
    ''' Builds one checked row. The first cell stays blank for the check box, and the five sub-items
    ''' follow the column order set in Tabellen_Abmessung. Tag records the kind, Name the array
    ''' index, and Gruppe selects the group by position.
    ''' </summary>
    Function ListViewItem_Bauteile(Nr As Integer, Bezeichnung As String, Himmelsrichtung As String, Flaeche As Single, U_Wert As Single, G_Wert As Single, Gruppe As Integer, Typ As String) As ListViewItem

        Dim Eintrag As New ListViewItem

        Eintrag.Text = ""

        With Eintrag.SubItems
            .Add(Bezeichnung)
            .Add(Himmelsrichtung)
            ' FormatNumber rounds to two decimals using the regional settings, so 1.456 is shown
            ' as 1.46 or 1,46.
            .Add(FormatNumber(Flaeche, 2))
            .Add(FormatNumber(U_Wert, 2))
            .Add(FormatNumber(G_Wert, 2))
        End With

        Eintrag.Checked = True

        Eintrag.Tag = Typ
        ' The Integer index is stored as text, for example 5 becomes "5", and Button_Uebertragen
        ' converts it back to find the record.
        Eintrag.Name = Nr


        ' Gruppe is a position, not a key: 0 gives the first group added in Tabellen_Abmessung, 1
        ' the second. Any other value fails here.
        Eintrag.Group = ListView_Bauteile.Groups.Item(Gruppe)

        Return Eintrag

    End Function

End Class
