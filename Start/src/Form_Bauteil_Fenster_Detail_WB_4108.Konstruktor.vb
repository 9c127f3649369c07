' Builds the detail dialog for one window component: it applies the look for VB_Version.Optik,
' remembers which component is being edited, fills every selection list and sets every caption
' through MySprache. Each list entry is added with Items.Add and then given a numeric item value
' through SetItemData. That value is either a code or an index into a shared table (VB_Konstante
' arrays, VB_BT_Wand, VB_Referenzfenster, VB_BT_Wintergarten), so a list position need not equal
' the value it stands for. The table sizes come from the VB_Anzahl_* counters. InitializeComponent
' must run first, because every later step addresses controls it creates.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Bauteil_Fenster_Detail_WB_4108
    Inherits System.Windows.Forms.Form

#Region "VB Variablen"

    Private Sofortbeenden As Single = 0

#End Region

    ''' <summary>
    ''' Nummer_Bauteil is stored unchanged, and the lists are filled and captioned, before the form
    ''' is shown. Nothing here selects a list entry or reads the component's data.
    ''' </summary>
    Sub New(ByVal Nummer_Bauteil As Single)

        ' The base form is constructed before InitializeComponent, and the designer controls exist
        ' before any styling or list filling touches them.
        MyBase.New()

        InitializeComponent()

        ' Background, tab and group box styles are all chosen by the same VB_Version.Optik value,
        ' so the frames match the form.
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)

        ' Einlesen der Komponenten
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl1)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_DIN10077)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Herstellerwerte)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Abminderungsfaktor)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Wintergarten_1)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Wintergarten_2)

        ' The component number goes into VB_Nummer_Bauteil, where other code of the class can read
        ' it; the constructor itself does not use it again.
        VB_Nummer_Bauteil = Nummer_Bauteil

        ' Only two calculation types are offered, and they carry codes 0 and 2. Reading the item
        ' data of the second entry (position 1) therefore yields 2, not 1.
        Auswahl_Berechnungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Berechnungsart_1))
        SetItemData(Auswahl_Berechnungsart, 0, 0)

        Auswahl_Berechnungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Berechnungsart_3))
        SetItemData(Auswahl_Berechnungsart, 1, 2)

        ' Start tracks the list position being written, Z the table index being read and Ende the
        ' last index. All are Single and double as loop counters for every table below.
        Dim Start As Single
        Dim Ende As Single
        Dim Z As Single

        Start = 0
        ' The loop runs from 0 to VB_Anzahl_Verglasung inclusive, so a count of 5 gives six
        ' entries, indices 0 to 5. Start and Z advance together, so item data equals position
        ' here.
        Ende = VB_Anzahl_Verglasung
        Z = 0
        Do While Z <= Ende
            ' The text shows name, U value and g value. A digit count of -1 in FormatNumber uses
            ' the regional default number of decimals.
            Auswahl_Verglasung.Items.Add(VB_Konstante.Verglasung(Z).Name & "  (" & FormatNumber(VB_Konstante.Verglasung(Z).UWert, -1) & " / " & FormatNumber(VB_Konstante.Verglasung(Z).GWert, -1) & ")")
            SetItemData(Auswahl_Verglasung, Start, Z)
            Start = Start + 1
            Z = Z + 1
        Loop

        Start = 0
        ' Same inclusive 0-based walk as the glazing loop, over the frame table, showing only the
        ' U value.
        Ende = VB_Anzahl_Rahmen
        Z = 0
        Do While Z <= Ende
            Auswahl_Rahmen.Items.Add(VB_Konstante.Rahmen(Z).Name & "  (" & FormatNumber(VB_Konstante.Rahmen(Z).UWert, -1) & ")")
            SetItemData(Auswahl_Rahmen, Start, Z)
            Start = Start + 1
            Z = Z + 1
        Loop

        Start = 0
        ' Same inclusive 0-based walk over the spacer table, again with item data equal to
        ' position.
        Ende = VB_Anzahl_Abstandshalter
        Z = 0
        Do While Z <= Ende
            Auswahl_Abstandshalter.Items.Add(VB_Konstante.Abstandshalter(Z).Name & "  (" & FormatNumber(VB_Konstante.Abstandshalter(Z).UWert, -1) & ")")
            SetItemData(Auswahl_Abstandshalter, Start, Z)
            Start = Start + 1
            Z = Z + 1
        Loop

        ' Six usage types with item data 0 to 5, equal to their positions.
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Nutzung_1))
        SetItemData(Auswahl_Nutzungsart, 0, 0)

        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Nutzung_2))
        SetItemData(Auswahl_Nutzungsart, 1, 1)

        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Nutzung_3))
        SetItemData(Auswahl_Nutzungsart, 2, 2)

        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Nutzung_4))
        SetItemData(Auswahl_Nutzungsart, 3, 3)

        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Nutzung_5))
        SetItemData(Auswahl_Nutzungsart, 4, 4)

        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Nutzung_6))
        SetItemData(Auswahl_Nutzungsart, 5, 5)

        Dim Start_BT_Wand As Integer

        ' The eight fixed orientations get item data -7 (north) to 0 (south-east). Walls appended
        ' afterwards get their wall number, 1 or higher, so the sign separates a fixed direction
        ' from a reference to a wall.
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

        ' 7 is the position of the last fixed orientation; each named wall goes to the next
        ' position after it.
        Start_BT_Wand = 7

        Ende = VB_Anzahl_BT_Wand
        ' Walls are read from index 1 to VB_Anzahl_BT_Wand. Walls with an empty Bezeichnung are
        ' skipped, so positions stay gap-free while the item data keeps the real wall number. With
        ' walls 1 and 3 named and 2 empty, position 8 holds 1 and position 9 holds 3.
        Z = 1
        Do While Z <= Ende
            With VB_BT_Wand(Z)
                If .Bezeichnung <> "" Then
                    ' The entry text combines the wall's name, its number Z and its long
                    ' orientation text.
                    Auswahl_Himmelsrichtung.Items.Add(.Bezeichnung & " (" & MySprache(My.Settings.Beschriftung_Wand_Nr) & " " & Z & " - " & .Himmelsrichtung_Lang & ")")
                    SetItemData(Auswahl_Himmelsrichtung, Start_BT_Wand + 1, Z)
                    Start_BT_Wand = Start_BT_Wand + 1
                End If
            End With
            Z = Z + 1
        Loop

        ' Position 0 with item data 0 means no reference window. Reference windows 1 to
        ' VB_Anzahl_Referenzfenster follow with position and item data both equal to Z, and unlike
        ' walls none are skipped for an empty name.
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        SetItemData(Auswahl_Referenzbauteil, 0, 0)

        Start = 1
        Ende = VB_Anzahl_Referenzfenster
        Z = 1
        Do While Z <= Ende
            Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Fenster) & " " & Z & " (" & VB_Referenzfenster(Z).Bezeichnung & ")")
            SetItemData(Auswahl_Referenzbauteil, Start, Z)
            Start = Start + 1
            Z = Z + 1
        Loop

        ' Nine sun-protection types with item data 0 to 8, equal to their positions; entry 0 uses
        ' the separate _0 caption.
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_0))
        SetItemData(Auswahl_Sonnenschutz_Art, 0, 0)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_1))
        SetItemData(Auswahl_Sonnenschutz_Art, 1, 1)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_2))
        SetItemData(Auswahl_Sonnenschutz_Art, 2, 2)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_3))
        SetItemData(Auswahl_Sonnenschutz_Art, 3, 3)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_4))
        SetItemData(Auswahl_Sonnenschutz_Art, 4, 4)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_5))
        SetItemData(Auswahl_Sonnenschutz_Art, 5, 5)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_6))
        SetItemData(Auswahl_Sonnenschutz_Art, 6, 6)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_7))
        SetItemData(Auswahl_Sonnenschutz_Art, 7, 7)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_8))
        SetItemData(Auswahl_Sonnenschutz_Art, 8, 8)

        ' Horizon angles 0° to 40° in 10° steps. The item data is the position, not the angle, so
        ' 30° carries 3.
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

        ' Overhang angles 0°, 30°, 45° and 60° are indexed 0 to 3. As with the horizon list, 45°
        ' carries 2, not 45.
        Auswahl_Ueberhangwinkel.Items.Add("0°")
        SetItemData(Auswahl_Ueberhangwinkel, 0, 0)
        Auswahl_Ueberhangwinkel.Items.Add("30°")
        SetItemData(Auswahl_Ueberhangwinkel, 1, 1)
        Auswahl_Ueberhangwinkel.Items.Add("45°")
        SetItemData(Auswahl_Ueberhangwinkel, 2, 2)
        Auswahl_Ueberhangwinkel.Items.Add("60°")
        SetItemData(Auswahl_Ueberhangwinkel, 3, 3)

        ' Side angles use the same four steps and indices as the overhang list.
        Auswahl_Seitenwinkel.Items.Add("0°")
        SetItemData(Auswahl_Seitenwinkel, 0, 0)
        Auswahl_Seitenwinkel.Items.Add("30°")
        SetItemData(Auswahl_Seitenwinkel, 1, 1)
        Auswahl_Seitenwinkel.Items.Add("45°")
        SetItemData(Auswahl_Seitenwinkel, 2, 2)
        Auswahl_Seitenwinkel.Items.Add("60°")
        SetItemData(Auswahl_Seitenwinkel, 3, 3)

        ' Position 0 with item data 0 means no winter garden. Named winter gardens from index 1 to
        ' VB_Anzahl_BT_Wintergarten are appended; Start counts the entries added so far.
        Auswahl_Wintergarten.Items.Add(MySprache(My.Settings.Beschriftung_kein_Wintergarten))
        SetItemData(Auswahl_Wintergarten, 0, 0)
        Start = 0
        Ende = VB_Anzahl_BT_Wintergarten
        Z = 1
        Do While Z <= Ende
            With VB_BT_Wintergarten(Z)
                ' As with walls, empty names are skipped, so position Start+1 can differ from
                ' index Z. With gardens 1 empty and 2 named, position 1 holds 2.
                If .Bezeichnung <> "" Then
                    Auswahl_Wintergarten.Items.Add(MySprache(My.Settings.Beschriftung_Wintergarten) & " (" & .Bezeichnung & ")")
                    SetItemData(Auswahl_Wintergarten, Start + 1, Z)
                    Start = Start + 1
                End If
            End With
            Z = Z + 1
        Loop

        ' Position 0 holds code 0, and positions 1 to 8 hold codes 11 to 18. For any p of 1 or
        ' more the code is 10 + p, so position 3 maps to 13.
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0))
        SetItemData(Auswahl_Bauteilnachweis, 0, 0)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_11))
        SetItemData(Auswahl_Bauteilnachweis, 1, 11)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_12))
        SetItemData(Auswahl_Bauteilnachweis, 2, 12)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_13))
        SetItemData(Auswahl_Bauteilnachweis, 3, 13)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_14))
        SetItemData(Auswahl_Bauteilnachweis, 4, 14)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_15))
        SetItemData(Auswahl_Bauteilnachweis, 5, 15)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_16))
        SetItemData(Auswahl_Bauteilnachweis, 6, 16)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_17))
        SetItemData(Auswahl_Bauteilnachweis, 7, 17)
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_18))
        SetItemData(Auswahl_Bauteilnachweis, 8, 18)

        ' Every caption comes from a settings key passed through MySprache, so the texts follow
        ' the selected language rather than the designer defaults.
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        ' The first three tabs are addressed by index and the proof tab by its key "BTN", so their
        ' captions depend on the tab order in the designer.
        UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl1.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Tab_Abminderungsfaktoren)
        UltraTabControl1.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Wintergarten)
        UltraTabControl1.Tabs("BTN").Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis)

        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        ' Frame_DIN10077 receives the same caption as Frame_Allgemeines.
        Frame_DIN10077.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Herstellerwerte.Text = MySprache(My.Settings.Beschriftung_Herstellerwerte)
        Label_Berechnungsart.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)
        Label_Nutzungsart.Text = MySprache(My.Settings.Beschriftung_Nutzungsart)
        Label_Zuordnung.Text = MySprache(My.Settings.Beschriftung_Zuordnung)
        Label_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Herstellerwerte_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Herstellerwerte_UWert.Text = MySprache(My.Settings.Beschriftung_UWert_Fenster)
        Label_Herstellerwerte_GWert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Geometrie.Text = MySprache(My.Settings.Beschriftung_Geometrie)
        ' Unit suffixes such as [m], [m²] and [Stk] are appended after the translated text and
        ' stay the same in every language.
        Label_Breite.Text = MySprache(My.Settings.Beschriftung_Fensterbreite) & " [m]"
        Label_Hoehe.Text = MySprache(My.Settings.Beschriftung_Fensterhoehe) & " [m]"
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

        Label_Sonnenschutz_Art.Text = MySprache(My.Settings.Beschriftung_Sonnenschutz_Art)
        Label_Verschattung_Standard.Text = MySprache(My.Settings.Beschriftung_Verschattung_Standard)
        Label_Horizontwinkel.Text = MySprache(My.Settings.Beschriftung_Horizontwinkel)
        Label_Ueberhangwinkel.Text = MySprache(My.Settings.Beschriftung_Ueberhangwinkel)
        Label_Seitenwinkel.Text = MySprache(My.Settings.Beschriftung_Seitenwinkel)
        ' The second set of angle labels repeats the captions of the first set.
        Label_Horizontwinkel_2.Text = MySprache(My.Settings.Beschriftung_Horizontwinkel)
        Label_Ueberhangwinkel_2.Text = MySprache(My.Settings.Beschriftung_Ueberhangwinkel)
        Label_Seitenwinkel_2.Text = MySprache(My.Settings.Beschriftung_Seitenwinkel)
        Label_Rahmenanteil.Text = MySprache(My.Settings.Beschriftung_Rahmenanteil)
        Label_Wintergarten.Text = MySprache(My.Settings.Beschriftung_Wintergarten_Hinweis_3)
        Frame_Wintergarten_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Wintergarten_1.Text = MySprache(My.Settings.Beschriftung_Wintergarten)
        Label_Wintergarten_Hinweis_1.Text = MySprache(My.Settings.Beschriftung_Wintergarten_Hinweis_1)
        Label_Wintergarten_Abminderungsfaktor_1.Text = MySprache(My.Settings.Beschriftung_Abminderungsfaktor)
        Label_Wintergarten_Verschattung_1.Text = MySprache(My.Settings.Beschriftung_Verschattung)
        Label_Wintergarten_Sonnenschutz_1.Text = MySprache(My.Settings.Beschriftung_Sonnenschutz)
        Label_Wintergarten_Rahmenanteil_1.Text = MySprache(My.Settings.Beschriftung_Rahmenanteil)
        Label_Wintergarten_Strahlungseinfall_1.Text = MySprache(My.Settings.Beschriftung_Strahlungseinfall)
        Frame_Wintergarten_2.Text = MySprache(My.Settings.Beschriftung_Wintergarten)
        Label_Wintergarten_Hinweis_2.Text = MySprache(My.Settings.Beschriftung_Wintergarten_Hinweis_2)
        Label_Wintergarten_Abminderungsfaktor_2.Text = MySprache(My.Settings.Beschriftung_Abminderungsfaktor)
        Label_Wintergarten_Verschattung_2.Text = MySprache(My.Settings.Beschriftung_Verschattung)
        Label_Wintergarten_Sonnenschutz_2.Text = MySprache(My.Settings.Beschriftung_Sonnenschutz)
        Label_Wintergarten_Rahmenanteil_2.Text = MySprache(My.Settings.Beschriftung_Rahmenanteil)
        Label_Wintergarten_Strahlungseinfall_2.Text = MySprache(My.Settings.Beschriftung_Strahlungseinfall)
        Label_Wintergarten_Energiedurchlassgrad_2.Text = MySprache(My.Settings.Beschriftung_Energiedurchlassgrad)

        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        Button_Berechnen.Text = MySprache(My.Settings.Beschriftung_Berechnen)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        ' The OK button is captioned with the save text.
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' Wohngebäude
        If VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
            ' Only Gebaeudetyp 4 shows the "BTN" tab. Every other value hides it, and because both
            ' branches set Visible, the designer's default never decides the state.
            UltraTabControl1.Tabs("BTN").Visible = True
        Else
            UltraTabControl1.Tabs("BTN").Visible = False
        End If

    End Sub

End Class
