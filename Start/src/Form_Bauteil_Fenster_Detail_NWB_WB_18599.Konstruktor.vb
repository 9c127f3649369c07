' Builds the window-component detail form: it creates the designer controls, applies the current
' look, and fills every selection list with a localized caption plus an integer item code. Several
' lists give an item a code that differs from its position, so any code reading a selection has to
' look up the item data rather than the index. The lists for glazing, frames, spacers, walls,
' reference windows and zones are built from global tables and their counts, so those tables must
' be loaded before the form is constructed. Last, the type passed in decides whether the zone and
' daylight controls stay visible.
Imports System.Drawing.Graphics
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Partial Public Class Form_Bauteil_Fenster_Detail_NWB_WB_18599
    Inherits System.Windows.Forms.Form

    Dim Sofortbeenden As Single = 0

    ''' <summary>
    ''' Every statement below touches a designer control, so InitializeComponent has to stay the
    ''' first call. Typ 0 is the only value this constructor treats specially.
    ''' </summary>
    Sub New(ByVal Nummer_Bauteil As Single, ByVal Typ As Integer)


        InitializeComponent()


        ' Applies the style chosen by VB_Version.Optik to the form background, the tab control and
        ' three group boxes. These calls need the controls that InitializeComponent has just
        ' created.
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl1)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Zone)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Abminderungsfaktor)

        ' The parameters are copied before any list is built because the visibility check at the
        ' end reads VB_Typ, not the Typ parameter.
        VB_Nummer_Bauteil = Nummer_Bauteil
        VB_Typ = Typ

        'Optionenfeld 1'
        Auswahl_Berechnungsart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Berechnungsart_1))
        ' SetItemData attaches an integer to the item at the given position, so each Add must come
        ' before its SetItemData. Here the second entry carries code 2, not 1, so a selection at
        ' position 1 means calculation type 2.
        VB6.SetItemData(Auswahl_Berechnungsart, 0, 0)                   'Aufruf mit Control'
        Auswahl_Berechnungsart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Berechnungsart_3))
        VB6.SetItemData(Auswahl_Berechnungsart, 1, 2)

        'Optionenfeld 1'
        Auswahl_Glastyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Glastyp_1))
        ' The three glass types carry codes equal to their positions, 0 to 2.
        VB6.SetItemData(Auswahl_Glastyp, 0, 0)                   'Aufruf mit Control'
        Auswahl_Glastyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Glastyp_2))
        VB6.SetItemData(Auswahl_Glastyp, 1, 1)                   'Aufruf mit Control'
        Auswahl_Glastyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Glastyp_3))
        VB6.SetItemData(Auswahl_Glastyp, 2, 2)

        'Verglasung'
        Dim z, g As Single
        Dim zähler As Single = 0
        ' The loop runs from 0 to VB_Anzahl_Verglasung inclusive, so it adds count + 1 entries.
        ' Both z and zähler start at 0, which makes each item's code equal to its index in
        ' VB_Konstante.Verglasung. FormatNumber with -1 digits uses the regional default for
        ' decimals, so a caption reads "Name  (U / g)" in local number format.
        For z = 0 To VB_Anzahl_Verglasung
            Auswahl_Verglasung.Items.Add(VB_Konstante.Verglasung(z).Name + "  (" + FormatNumber(VB_Konstante.Verglasung(z).UWert, -1) + " / " + FormatNumber(VB_Konstante.Verglasung(z).GWert, -1) + ")")
            VB6.SetItemData(Auswahl_Verglasung, zähler, z)
            zähler = zähler + 1
        Next

        'Rahmen'
        zähler = 0
        ' Uses the same scheme as the glazing list, with only the U-value in the caption. Position
        ' and code both run from 0 to VB_Anzahl_Rahmen.
        For z = 0 To VB_Anzahl_Rahmen
            Auswahl_Rahmen.Items.Add(VB_Konstante.Rahmen(z).Name + "  (" + FormatNumber(VB_Konstante.Rahmen(z).UWert, -1) + ")")
            VB6.SetItemData(Auswahl_Rahmen, zähler, z)
            zähler = zähler + 1
        Next

        'Abstandshalter'
        zähler = 0
        ' Spacers follow the same 0-based scheme, and each item's code is its index in
        ' VB_Konstante.Abstandshalter.
        For z = 0 To VB_Anzahl_Abstandshalter
            Auswahl_Abstandshalter.Items.Add(VB_Konstante.Abstandshalter(z).Name + "  (" + FormatNumber(VB_Konstante.Abstandshalter(z).UWert, -1) + ")")
            VB6.SetItemData(Auswahl_Abstandshalter, zähler, z)
            zähler = zähler + 1
        Next


        'Funktion'
        Auswahl_Nutzungsart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Nutzung_1))
        ' The six usage types carry codes equal to their positions, 0 to 5.
        VB6.SetItemData(Auswahl_Nutzungsart, 0, 0)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Nutzung_2))
        VB6.SetItemData(Auswahl_Nutzungsart, 1, 1)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Nutzung_3))
        VB6.SetItemData(Auswahl_Nutzungsart, 2, 2)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Nutzung_4))
        VB6.SetItemData(Auswahl_Nutzungsart, 3, 3)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Nutzung_5))
        VB6.SetItemData(Auswahl_Nutzungsart, 4, 4)
        Auswahl_Nutzungsart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Nutzung_6))
        VB6.SetItemData(Auswahl_Nutzungsart, 5, 5)

        'Orientierung'
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.MySettings.Default.HR_Nord))
        ' The eight fixed directions get codes -7 to 0 rather than their positions, for example
        ' Süd at position 2 carries -5. Because these codes are never positive, they cannot
        ' collide with the wall numbers (1 and up) that are appended after them.
        VB6.SetItemData(Auswahl_Himmelsrichtung, 0, -7)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.MySettings.Default.HR_West))
        VB6.SetItemData(Auswahl_Himmelsrichtung, 1, -6)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.MySettings.Default.HR_Sued))
        VB6.SetItemData(Auswahl_Himmelsrichtung, 2, -5)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.MySettings.Default.HR_Ost))
        VB6.SetItemData(Auswahl_Himmelsrichtung, 3, -4)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.MySettings.Default.HR_Nord_West))
        VB6.SetItemData(Auswahl_Himmelsrichtung, 4, -3)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.MySettings.Default.HR_Sued_West))
        VB6.SetItemData(Auswahl_Himmelsrichtung, 5, -2)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.MySettings.Default.HR_Nord_Ost))
        VB6.SetItemData(Auswahl_Himmelsrichtung, 6, -1)
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.MySettings.Default.HR_Sued_Ost))
        VB6.SetItemData(Auswahl_Himmelsrichtung, 7, 0)

        'Himmelsrichtungen'
        g = 7

        ' g starts at 7, the position of the last fixed direction, and each named wall goes at g +
        ' 1. Walls with an empty Bezeichnung are skipped, so positions and wall numbers drift
        ' apart. For example, if wall 1 is unnamed and wall 2 is named, wall 2 lands at position 8
        ' with code 2.
        For z = 1 To VB_Anzahl_BT_Wand
            With VB_BT_Wand(z)
                If .Bezeichnung <> "" Then 'Werte nur eintragen, wenn Bauteil bezeichnet ist'
                    ' The caption combines the wall name, a localized "wall no." label, the wall
                    ' number and that wall's long direction text. & is used to join the numeric z.
                    Auswahl_Himmelsrichtung.Items.Add(.Bezeichnung + " (" + MySprache(My.MySettings.Default.Beschriftung_Wand_Nr) + " " & z & " - " + .Himmelsrichtung_Lang + ")")
                    VB6.SetItemData(Auswahl_Himmelsrichtung, g + 1, z)
                    g = g + 1
                End If
            End With
        Next z

        'Referenzbauteil'
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Nicht_vorhanden))
        ' Position 0 is a localized "not present" entry with code 0. Reference windows are
        ' numbered from 1, so code 0 can only mean that no reference window is chosen.
        VB6.SetItemData(Auswahl_Referenzbauteil, 0, 0)

        ' zähler starts at 1 because position 0 is already taken. After that, each reference
        ' window's position equals its number z.
        zähler = 1
        For z = 1 To VB_Anzahl_Referenzfenster
            Auswahl_Referenzbauteil.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster) + " " & z & " (" + VB_Referenzfenster(z).Bezeichnung + ")")
            VB6.SetItemData(Auswahl_Referenzbauteil, zähler, z)
            zähler = zähler + 1
        Next

        'Zones
        zähler = 0
        ' Only active zones are listed, and zähler counts from 0. Position and zone number
        ' therefore differ once an inactive zone is skipped: if zone 1 is inactive, zone 2 sits at
        ' position 0 with code 2. Both zone lists are filled in the same pass with the shared
        ' zähler, so they always hold identical entries at identical positions. If no zone is
        ' active, both lists stay empty.
        For z = 1 To VB_Anzahl_Zonen
            If VB_Zonen(z).Aktiv Then
                Auswahl_Zone1.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Zone) + " " & z & " (" + VB_Zonen(z).Bezeichnung + ")")
                VB6.SetItemData(Auswahl_Zone1, zähler, z)
                Auswahl_Zone2.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Zone) + " " & z & " (" + VB_Zonen(z).Bezeichnung + ")")
                VB6.SetItemData(Auswahl_Zone2, zähler, z)
                zähler = zähler + 1
            End If
        Next

        'Sonnenschutz'
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_0))
        ' The eighteen sun-protection kinds carry codes equal to their positions, 0 to 17.
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 0, 0)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_1))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 1, 1)                   'Aufruf mit Control'
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_2))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 2, 2)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_3))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 3, 3)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_4))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 4, 4)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_5))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 5, 5)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_6))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 6, 6)                   'Aufruf mit Control'
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_7))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 7, 7)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_8))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 8, 8)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_9))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 9, 9)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_10))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 10, 10)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_11))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 11, 11)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_12))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 12, 12)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_13))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 13, 13)
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_14))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 14, 14)                   'Aufruf mit Control'
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_15))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 15, 15)                   'Aufruf mit Control'
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_16))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 16, 16)                   'Aufruf mit Control'
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_17))
        VB6.SetItemData(Auswahl_Sonnenschutz_Art, 17, 17)


        'Sonnenschutz Typ'
        Auswahl_Sonnenschutz_Typ.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_Typ_0))
        ' The three sun-protection types carry codes equal to their positions, 0 to 2.
        VB6.SetItemData(Auswahl_Sonnenschutz_Typ, 0, 0)
        Auswahl_Sonnenschutz_Typ.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_Typ_1))
        VB6.SetItemData(Auswahl_Sonnenschutz_Typ, 1, 1)
        Auswahl_Sonnenschutz_Typ.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Fenster_Sonnenschutz_Typ_2))
        VB6.SetItemData(Auswahl_Sonnenschutz_Typ, 2, 2)

        'Winkel'
        Auswahl_Horizontwinkel.Items.Add("0°")
        ' The horizon-angle code is a step index, not the angle in degrees: "30°" carries 3. The
        ' five entries cover 0° to 40° in 10° steps.
        VB6.SetItemData(Auswahl_Horizontwinkel, 0, 0)
        Auswahl_Horizontwinkel.Items.Add("10°")
        VB6.SetItemData(Auswahl_Horizontwinkel, 1, 1)
        Auswahl_Horizontwinkel.Items.Add("20°")
        VB6.SetItemData(Auswahl_Horizontwinkel, 2, 2)
        Auswahl_Horizontwinkel.Items.Add("30°")
        VB6.SetItemData(Auswahl_Horizontwinkel, 3, 3)
        Auswahl_Horizontwinkel.Items.Add("40°")
        VB6.SetItemData(Auswahl_Horizontwinkel, 4, 4)

        ' The overhang code is also a step index, and the steps are uneven: "45°" carries 2 and
        ' "60°" carries 3. The code therefore does not scale with the angle.
        Auswahl_Ueberhangwinkel.Items.Add("0°")
        VB6.SetItemData(Auswahl_Ueberhangwinkel, 0, 0)
        Auswahl_Ueberhangwinkel.Items.Add("30°")
        VB6.SetItemData(Auswahl_Ueberhangwinkel, 1, 1)
        Auswahl_Ueberhangwinkel.Items.Add("45°")
        VB6.SetItemData(Auswahl_Ueberhangwinkel, 2, 2)
        Auswahl_Ueberhangwinkel.Items.Add("60°")
        VB6.SetItemData(Auswahl_Ueberhangwinkel, 3, 3)

        ' The side-angle list uses the same four steps and codes as the overhang list, 0° / 30° /
        ' 45° / 60° mapped to 0 to 3.
        Auswahl_Seitenwinkel.Items.Add("0°")
        VB6.SetItemData(Auswahl_Seitenwinkel, 0, 0)
        Auswahl_Seitenwinkel.Items.Add("30°")
        VB6.SetItemData(Auswahl_Seitenwinkel, 1, 1)
        Auswahl_Seitenwinkel.Items.Add("45°")
        VB6.SetItemData(Auswahl_Seitenwinkel, 2, 2)
        Auswahl_Seitenwinkel.Items.Add("60°")
        VB6.SetItemData(Auswahl_Seitenwinkel, 3, 3)

        'Beschriftungen '
        Label_Bezeichnung.Text = MySprache(My.MySettings.Default.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.MySettings.Default.Beschriftung_Aktiv)
        UltraTabControl1.Tabs(0).Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
        UltraTabControl1.Tabs(1).Text = MySprache(My.MySettings.Default.Beschriftung_Tab_Abminderungsfaktoren)
        Frame_Allgemeines.Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
        ' The second general frame reuses the "general" caption instead of having its own setting.
        Frame_DIN10077.Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
        Frame_Herstellerwerte.Text = MySprache(My.MySettings.Default.Beschriftung_Herstellerwerte)
        ' The zone frame caption joins two translated texts, the second in parentheses.
        Frame_Zone.Text = MySprache(My.MySettings.Default.Beschriftung_Zonenzuordnung) + " (" + MySprache(My.MySettings.Default.Beschriftung_Mehr_Zonen_Modell) + ")"
        Label_Berechnungsart.Text = MySprache(My.MySettings.Default.Beschriftung_Berechnungsart)
        Label_Herstellerwerte_Flaeche.Text = MySprache(My.MySettings.Default.Beschriftung_Flaeche)
        Label_Herstellerwerte_UWert.Text = MySprache(My.MySettings.Default.Beschriftung_UWert_Fenster)
        Label_Herstellerwerte_GWert.Text = MySprache(My.MySettings.Default.Beschriftung_GWert)
        Label_Geometrie.Text = MySprache(My.MySettings.Default.Beschriftung_Geometrie)
        ' Unit suffixes such as [m], [m²] and [Stk] are appended as fixed text and are not
        ' translated.
        Label_Breite.Text = MySprache(My.MySettings.Default.Beschriftung_Fensterbreite) + " [m]"
        Label_Hoehe.Text = MySprache(My.MySettings.Default.Beschriftung_Fensterhoehe) + " [m]"
        Label_Bruestungshoehe.Text = MySprache(My.MySettings.Default.Beschriftung_Bruestungshoehe) + " [m]"
        Label_Flaeche.Text = MySprache(My.MySettings.Default.Beschriftung_Flaeche) + " [m²]"
        Label_Rahmenbreite.Text = MySprache(My.MySettings.Default.Beschriftung_Rahmenbreite) + " [m]"
        Label_Anzahl.Text = MySprache(My.MySettings.Default.Beschriftung_Anzahl) + " [Stk]"
        Label_Verglasung.Text = MySprache(My.MySettings.Default.Beschriftung_Verglasung)
        Label_UWert_Verglasung.Text = MySprache(My.MySettings.Default.Beschriftung_UWert_Verglasung)
        Check_Sonnenschutzverglasung.Text = MySprache(My.MySettings.Default.Beschriftung_Sonnenverglasung)
        Label_GWert.Text = MySprache(My.MySettings.Default.Beschriftung_GWert)
        Label_Rahmen.Text = MySprache(My.MySettings.Default.Beschriftung_Rahmen)
        Label_UWert_Rahmen.Text = MySprache(My.MySettings.Default.Beschriftung_UWert_Rahmen)
        Label_Abstandshalter.Text = MySprache(My.MySettings.Default.Beschriftung_Abstandshalter)
        Label_UWert_Abstandshalter.Text = MySprache(My.MySettings.Default.Beschriftung_UWert_Abstandshalter)
        Label_Nutzungsart.Text = MySprache(My.MySettings.Default.Beschriftung_Nutzungsart)
        Label_Zuordnung.Text = MySprache(My.MySettings.Default.Beschriftung_Zuordnung)
        ' The two zone-position buttons and the two zone-list labels get separate captions,
        ' matching the two parallel zone lists filled above.
        Button_Zone_Bauteillage1.Text = MySprache(My.MySettings.Default.Beschriftung_Zone_Bauteillage1)
        Button_Zone_Bauteillage2.Text = MySprache(My.MySettings.Default.Beschriftung_Zone_Bauteillage2)
        Label_Auswahl_Zone1.Text = MySprache(My.MySettings.Default.Beschriftung_Auswahl_Zone1)
        Label_Auswahl_Zone2.Text = MySprache(My.MySettings.Default.Beschriftung_Auswahl_Zone2)
        Label_Sonnenschutz_Art.Text = MySprache(My.MySettings.Default.Beschriftung_Sonnenschutz_Art)
        Label_Sonnenschutz_Typ.Text = MySprache(My.MySettings.Default.Beschriftung_Sonnenschutz_Typ)
        Label_Verschattung_Standard.Text = MySprache(My.MySettings.Default.Beschriftung_Verschattung_Standard)
        Label_Horizontwinkel.Text = MySprache(My.MySettings.Default.Beschriftung_Horizontwinkel)
        Label_Ueberhangwinkel.Text = MySprache(My.MySettings.Default.Beschriftung_Ueberhangwinkel)
        Label_Seitenwinkel.Text = MySprache(My.MySettings.Default.Beschriftung_Seitenwinkel)
        Label_Horizontwinkel_2.Text = MySprache(My.MySettings.Default.Beschriftung_Horizontwinkel)
        Label_Ueberhangwinkel_2.Text = MySprache(My.MySettings.Default.Beschriftung_Ueberhangwinkel)
        Label_Seitenwinkel_2.Text = MySprache(My.MySettings.Default.Beschriftung_Seitenwinkel)
        Label_Rahmenanteil.Text = MySprache(My.MySettings.Default.Beschriftung_Rahmenanteil)
        Label_Tageslichtbereich.Text = MySprache(My.MySettings.Default.Beschriftung_Tageslichtbereich)
        Label_Tageslichtbereich_Breite.Text = MySprache(My.MySettings.Default.Beschriftung_Tageslichtbereich_Breite)
        Label_Tageslichtbereich_Tiefe.Text = MySprache(My.MySettings.Default.Beschriftung_Tageslichtbereich_Tiefe)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.MySettings.Default.Beschriftung_Berechnung_Fensterflaechenanteil)
        ' The confirm button is captioned with the "save" text rather than an "OK" text.
        Button_Berechnen.Text = MySprache(My.MySettings.Default.Beschriftung_Berechnen)
        Button_Abbrechen.Text = MySprache(My.MySettings.Default.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.MySettings.Default.Beschriftung_Speichern)

        'Darstellung'
        If VB_Typ = 0 Then
            ' For type 0, the zone frame, the daylight-area labels, units and text boxes, and the
            ' TD65 manufacturer field are hidden. Other types keep the designer visibility, and
            ' this constructor never makes these controls visible again.
            Frame_Zone.Visible = False
            Label_Tageslichtbereich.Visible = False
            Label_Tageslichtbereich_Breite.Visible = False
            Label_Tageslichtbereich_Tiefe.Visible = False
            Einheit_Tageslichtbereich_Tiefe.Visible = False
            Einheit_Tageslichtbereich_Breite.Visible = False
            Text_Tageslichtbereich_Tiefe.Visible = False
            Text_Tageslichtbereich_Breite.Visible = False
            Label_Teta.Visible = False
            Label_D65.Visible = False
            Einheit_Herstellerwerte_TD65.Visible = False
            Text_Herstellerwerte_TD65.Visible = False
        End If

    End Sub

End Class
