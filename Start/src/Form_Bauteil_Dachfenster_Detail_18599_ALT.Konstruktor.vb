' Builds the detail dialog for a single roof window. The constructor first applies the visual
' style chosen by VB_Version.Optik, then fills every selection list from global tables and fixed
' codes, and finally sets all captions through MySprache from keys in My.Settings. Each list entry
' is paired with an item-data value by SetItemData from the imported VB6 compatibility library,
' which maps a list position back to a table index, a record number or a code. Items are added one
' at a time, so every SetItemData index must equal the position of the item just added. The
' component number passed in is stored in the shared VB_Nummer_Bauteil before any list is filled.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Bauteil_Dachfenster_Detail_18599_ALT
    Inherits System.Windows.Forms.Form

    Dim Sofortbeenden As Single = 0

    ''' <summary>
    ''' Nummer_Bauteil is taken as Single and copied unchanged into the global VB_Nummer_Bauteil;
    ''' the constructor itself does not read it again.
    ''' </summary>
    Public Sub New(Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Styling runs directly after InitializeComponent, so the tab control and the frames
        ' already exist when they are restyled.
        TabStyle(VB_Version.Optik, UltraTabControl1)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        GroupBoxStyle(VB_Version.Optik, Frame_Zone)
        GroupBoxStyle(VB_Version.Optik, Frame_Abminderungsfaktor)

        ' i is the table or record index stored as item data, and g is the running list position;
        ' the two differ wherever entries are skipped.
        Dim i As Single
        Dim g As Single


        VB_Nummer_Bauteil = Nummer_Bauteil

        ' The loop bounds are inclusive from 0, so VB_Anzahl_Verglasung + 1 entries are added
        ' (e.g. a value of 4 gives positions 0 to 4). No entry is skipped, so g always equals i
        ' here. Each display text is the name followed by the U-value, formatted by FormatNumber,
        ' in brackets.
        g = 0
        For i = 0 To VB_Anzahl_Verglasung
            Auswahl_Verglasung.Items.Add(VB_Konstante.Verglasung(i).Name & "  (" & FormatNumber(VB_Konstante.Verglasung(i).UWert) & ")")
            SetItemData(Auswahl_Verglasung, g, i)
            g = g + 1
        Next i

        g = 0
        ' Frames follow the same pattern, so position g and table index i stay equal.
        For i = 0 To VB_Anzahl_Rahmen
            Auswahl_Rahmen.Items.Add(VB_Konstante.Rahmen(i).Name & "  (" & FormatNumber(VB_Konstante.Rahmen(i).UWert) & ")")
            SetItemData(Auswahl_Rahmen, g, i)
            g = g + 1
        Next i

        g = 0
        ' Spacers follow the same pattern, adding VB_Anzahl_Abstandshalter + 1 entries from index
        ' 0.
        For i = 0 To VB_Anzahl_Abstandshalter
            Auswahl_Abstandshalter.Items.Add(VB_Konstante.Abstandshalter(i).Name & "  (" & FormatNumber(VB_Konstante.Abstandshalter(i).UWert) & ")")
            SetItemData(Auswahl_Abstandshalter, g, i)
            g = g + 1
        Next i

        ' The use-type list holds one fixed entry with code 0.
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Dachfenster))
        SetItemData(Auswahl_Nutzungsart, 0, 0)

        ' The fixed orientations get codes -7 to 0, and horizontal gets -8. All of these are zero
        ' or negative, so they cannot collide with the roof numbers added below, which start at 1.
        ' South-east maps to 0, not to a positive value.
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

        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Horizontal))
        SetItemData(Auswahl_Himmelsrichtung, 8, -8)

        ' g starts at 8, the position of the horizontal entry, and each roof is added at g + 1. A
        ' roof with an empty Bezeichnung is skipped without advancing g, so the positions stay
        ' contiguous. For example, if roofs 1 and 3 are named and roof 2 is blank, position 9
        ' carries 1 and position 10 carries 3.
        g = 8
        For i = 1 To VB_Anzahl_BT_Dach
            With VB_BT_Dach(i)
                If .Bezeichnung <> "" Then
                    ' A roof entry shows its label, its roof number i and its long orientation
                    ' text.
                    Auswahl_Himmelsrichtung.Items.Add(.Bezeichnung & " (" & MySprache(My.Settings.Beschriftung_Dach_Nr) & " " & i & " - " & .Himmelsrichtung_Lang & ")")
                    SetItemData(Auswahl_Himmelsrichtung, g + 1, i)

                    g = g + 1
                End If
            End With
        Next i


        g = 0
        ' Only active zones are listed, and both zone lists receive the same entry at the same
        ' position g, with the zone number as item data. A position therefore names the same zone
        ' in either list. For example, if zones 1 and 3 are active and zone 2 is not, positions 0
        ' and 1 carry 1 and 3.
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv = True Then
                Auswahl_Zone1.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")")
                SetItemData(Auswahl_Zone1, g, i)

                Auswahl_Zone2.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")")
                SetItemData(Auswahl_Zone2, g, i)

                g = g + 1
            End If
        Next i


        ' Sun-protection kinds 0 to 13, and the types 0 to 2 further down, store their own
        ' position as item data.
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_0))
        SetItemData(Auswahl_Sonnenschutz_Art, 0, 0)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_1))
        SetItemData(Auswahl_Sonnenschutz_Art, 1, 1)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_2))
        SetItemData(Auswahl_Sonnenschutz_Art, 2, 2)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_3))
        SetItemData(Auswahl_Sonnenschutz_Art, 3, 3)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4))
        SetItemData(Auswahl_Sonnenschutz_Art, 4, 4)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_5))
        SetItemData(Auswahl_Sonnenschutz_Art, 5, 5)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_6))
        SetItemData(Auswahl_Sonnenschutz_Art, 6, 6)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_7))
        SetItemData(Auswahl_Sonnenschutz_Art, 7, 7)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_8))
        SetItemData(Auswahl_Sonnenschutz_Art, 8, 8)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_9))
        SetItemData(Auswahl_Sonnenschutz_Art, 9, 9)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_10))
        SetItemData(Auswahl_Sonnenschutz_Art, 10, 10)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_11))
        SetItemData(Auswahl_Sonnenschutz_Art, 11, 11)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_12))
        SetItemData(Auswahl_Sonnenschutz_Art, 12, 12)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_13))
        SetItemData(Auswahl_Sonnenschutz_Art, 13, 13)

        Auswahl_Sonnenschutz_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_Typ_0))
        SetItemData(Auswahl_Sonnenschutz_Typ, 0, 0)

        Auswahl_Sonnenschutz_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_Typ_1))
        SetItemData(Auswahl_Sonnenschutz_Typ, 1, 1)

        Auswahl_Sonnenschutz_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_Typ_2))
        SetItemData(Auswahl_Sonnenschutz_Typ, 2, 2)

        ' The angle lists store the position index as item data, not the degree value. For
        ' example, "45°" in the overhang list carries 2, and "40°" in the horizon list carries 4.
        Auswahl_Horizontwinkel.Items.Add("0°")
        SetItemData(Auswahl_Horizontwinkel, 0, 0)

        Auswahl_Horizontwinkel.Items.Add("10°")
        SetItemData(Auswahl_Horizontwinkel, 1, 1)

        Auswahl_Horizontwinkel.Items.Add("20°")
        SetItemData(Auswahl_Horizontwinkel, 2, 2)

        Auswahl_Horizontwinkel.Items.Add("30°")
        SetItemData(Auswahl_Horizontwinkel, 3, 3)

        Auswahl_Horizontwinkel.Items.Add("40°")
        SetItemData(Auswahl_Horizontwinkel, 4, 4)

        Auswahl_Ueberhangwinkel.Items.Add("0°")
        SetItemData(Auswahl_Ueberhangwinkel, 0, 0)

        Auswahl_Ueberhangwinkel.Items.Add("30°")
        SetItemData(Auswahl_Ueberhangwinkel, 1, 1)

        Auswahl_Ueberhangwinkel.Items.Add("45°")
        SetItemData(Auswahl_Ueberhangwinkel, 2, 2)

        Auswahl_Ueberhangwinkel.Items.Add("60°")
        SetItemData(Auswahl_Ueberhangwinkel, 3, 3)

        Auswahl_Seitenwinkel.Items.Add("0°")
        SetItemData(Auswahl_Seitenwinkel, 0, 0)

        Auswahl_Seitenwinkel.Items.Add("30°")
        SetItemData(Auswahl_Seitenwinkel, 1, 1)

        Auswahl_Seitenwinkel.Items.Add("45°")
        SetItemData(Auswahl_Seitenwinkel, 2, 2)

        Auswahl_Seitenwinkel.Items.Add("60°")
        SetItemData(Auswahl_Seitenwinkel, 3, 3)


        ' Captions come from MySprache using keys held in My.Settings.
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        ' Tabs(0) and Tabs(1) are addressed by index, so the tab control must already have at
        ' least two tabs when this runs.
        UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)

        UltraTabControl1.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Tab_Abminderungsfaktoren)

        Label_Geometrie.Text = MySprache(My.Settings.Beschriftung_Geometrie)

        ' Unit suffixes such as [m], [m²] and [Stk] are appended as literal text and are not
        ' passed through MySprache.
        Label_Breite.Text = MySprache(My.Settings.Beschriftung_Fensterbreite) & " [m]"
        Label_Hoehe.Text = MySprache(My.Settings.Beschriftung_Fensterhoehe) & " [m]"
        Label_Bruestungshoehe.Text = MySprache(My.Settings.Beschriftung_Bruestungshoehe) & " [m]"
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche) & " [m²]"

        Label_Rahmenbreite.Text = MySprache(My.Settings.Beschriftung_Rahmenbreite) & " [m]"
        Label_Anzahl.Text = MySprache(My.Settings.Beschriftung_Anzahl) & " [Stk]"

        Label_Verglasung.Text = MySprache(My.Settings.Beschriftung_Verglasung)
        Label_UWert_Verglasung.Text = MySprache(My.Settings.Beschriftung_UWert_Verglasung)
        Label_GWert.Text = MySprache(My.Settings.Beschriftung_GWert)

        Label_Rahmen.Text = MySprache(My.Settings.Beschriftung_Rahmen)
        Label_UWert_Rahmen.Text = MySprache(My.Settings.Beschriftung_UWert_Rahmen)
        Label_Abstandshalter.Text = MySprache(My.Settings.Beschriftung_Abstandshalter)
        Label_UWert_Abstandshalter.Text = MySprache(My.Settings.Beschriftung_UWert_Abstandshalter)

        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Label_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Zuordnung.Text = MySprache(My.Settings.Beschriftung_Zuordnung)

        ' The zone frame caption joins two translated texts, with the second one in brackets.
        Frame_Zone.Text = MySprache(My.Settings.Beschriftung_Zonenzuordnung) & " (" & MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ")"
        Button_Zone_Bauteillage1.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage1)
        Button_Zone_Bauteillage2.Text = MySprache(My.Settings.Beschriftung_Zone_Bauteillage2)
        Label_Auswahl_Zone1.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone1)
        Label_Auswahl_Zone2.Text = MySprache(My.Settings.Beschriftung_Auswahl_Zone2)

        Label_Sonnenschutz_Art.Text = MySprache(My.Settings.Beschriftung_Sonnenschutz_Art)
        Label_Sonnenschutz_Typ.Text = MySprache(My.Settings.Beschriftung_Sonnenschutz_Typ)
        Label_Verschattung_Standard.Text = MySprache(My.Settings.Beschriftung_Verschattung_Standard)
        Label_Horizontwinkel.Text = MySprache(My.Settings.Beschriftung_Horizontwinkel)
        Label_Ueberhangwinkel.Text = MySprache(My.Settings.Beschriftung_Ueberhangwinkel)
        Label_Seitenwinkel.Text = MySprache(My.Settings.Beschriftung_Seitenwinkel)

        ' The second group of angle labels reuses the same keys as the first, so both groups show
        ' identical captions.
        Label_Horizontwinkel_2.Text = MySprache(My.Settings.Beschriftung_Horizontwinkel)
        Label_Ueberhangwinkel_2.Text = MySprache(My.Settings.Beschriftung_Ueberhangwinkel)
        Label_Seitenwinkel_2.Text = MySprache(My.Settings.Beschriftung_Seitenwinkel)

        Label_Rahmenanteil.Text = MySprache(My.Settings.Beschriftung_Rahmenanteil)
        Label_Verschmutzungsfaktor.Text = MySprache(My.Settings.Beschriftung_Verschmutzungsfaktor)
        Label_Tageslichtbereich.Text = MySprache(My.Settings.Beschriftung_Tageslichtbereich)
        Label_Tageslichtbereich_Breite.Text = MySprache(My.Settings.Beschriftung_Tageslichtbereich_Breite)
        Label_Tageslichtbereich_Tiefe.Text = MySprache(My.Settings.Beschriftung_Tageslichtbereich_Tiefe)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)

        Button_Berechnen.Text = MySprache(My.Settings.Beschriftung_Berechnen)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        ' The OK button is captioned with the save text rather than an OK text.
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub
End Class
