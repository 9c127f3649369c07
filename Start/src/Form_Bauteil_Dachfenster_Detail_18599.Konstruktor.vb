' Sets up the detail dialog for one roof window component by filling its selection boxes and
' translating its captions before any values are loaded. The constructor keeps the component
' number and type, then adds fixed option lists, the catalogue entries for glazing, frames and
' spacers, and the roof and zone references. SetItemData links each list position to a code, and
' for some lists the position and the code differ. Text goes through MySprache, and a type of zero
' hides the zone and daylight fields.
Imports Start.Modul_Datenbank
Imports Start.Modul_Allgemein
Imports Start.ModulZuordnung
Imports Start.Modul_Artikeltexte
Imports Start.Modul_Sprache
Imports Start.Modul_Regelwerk
Imports Start.Modul_Konstante
Imports Start.Modul_Bauteile
Imports Start.Modul_Berechnung
Imports Start.Modul_Berichte
Imports Start.ModulDIN18599_Zonen
Imports Start.Modul_Grafik
Imports Start.Modul_Fenster_Grafik
Imports Start.Modul_Verschattung
Imports Start.Modul_SprachenTexte
Imports Start.Modul_Fenster_Berechnung
Imports Start.Modul_Variablen
Imports Infragistics.Win
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Bauteil_Dachfenster_Detail_18599
    Inherits System.Windows.Forms.Form

    Private Sofortbeenden As Single = 0

    ''' <summary>
    ''' Öffnen des Formulars
    ''' </summary>
    Public Sub New(ByVal Nummer_Bauteil As Single,
                   ByVal Typ As Integer)
        InitializeComponent()

        ' Styling is applied right after InitializeComponent, so the form, tab control and group
        ' boxes take the look chosen by VB_Version.Optik before any content is added.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl1)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        GroupBoxStyle(VB_Version.Optik, Frame_Zone)
        GroupBoxStyle(VB_Version.Optik, Frame_Abminderungsfaktor)

        ' Übergabeparameter
        VB_Nummer_Bauteil = Nummer_Bauteil
        ' VB_Typ is stored here because the visibility check at the end of this constructor reads
        ' VB_Typ, not the Typ parameter.
        VB_Typ = Typ

        ' Auswahl Berechnungsart
        Auswahl_Berechnungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Berechnungsart_1))
        ' SetItemData from the VB6 compatibility namespace stores an integer code for each list
        ' position. Code that reads a selection should use this code, not the list index.
        SetItemData(Auswahl_Berechnungsart, 0, 0)
        Auswahl_Berechnungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Berechnungsart_3))
        ' The second entry has code 2, not 1, so index and code differ in this list. Index 1 maps
        ' to code 2, and no entry carries code 1.
        SetItemData(Auswahl_Berechnungsart, 1, 2)

        ' Auswahl Glastyp
        Auswahl_Glastyp.Items.Add(MySprache(My.Settings.Beschriftung_Glastyp_1))
        ' In the glass type list each code equals its position (0, 1, 2), so the index and the
        ' code agree here.
        SetItemData(Auswahl_Glastyp, 0, 0)

        Auswahl_Glastyp.Items.Add(MySprache(My.Settings.Beschriftung_Glastyp_2))
        SetItemData(Auswahl_Glastyp, 1, 1)

        Auswahl_Glastyp.Items.Add(MySprache(My.Settings.Beschriftung_Glastyp_3))
        SetItemData(Auswahl_Glastyp, 2, 2)

        ' Auswahl Verglasung
        Dim d As Single
        ' Anzahl counts the list position for each loop below and is reset before each new list.
        ' Every catalogue entry is added, so the position always equals d.
        Dim Anzahl As Single = 0
        ' The loop runs from 0 up to and including VB_Anzahl_Verglasung, so it adds one more entry
        ' than the count value. For example, a count of 3 gives four entries with positions and
        ' codes 0 to 3.
        For d = 0 To VB_Anzahl_Verglasung
            ' Each entry shows the name with its U-value and g-value in brackets. FormatNumber
            ' with -1 decimal places follows the regional settings, so the number of decimals can
            ' differ from one machine to another.
            Auswahl_Verglasung.Items.Add(VB_Konstante.Verglasung(d).Name & "  (" & FormatNumber(VB_Konstante.Verglasung(d).UWert, -1) & " / " & FormatNumber(VB_Konstante.Verglasung(d).GWert, -1) & ")")
            SetItemData(Auswahl_Verglasung, Anzahl, d)
            Anzahl = Anzahl + 1
        Next

        ' Auswahl Rahmen
        Anzahl = 0
        For d = 0 To VB_Anzahl_Rahmen
            ' The frame entries show only the U-value in brackets. Position and code both run from
            ' 0 to VB_Anzahl_Rahmen.
            Auswahl_Rahmen.Items.Add(VB_Konstante.Rahmen(d).Name & "  (" & FormatNumber(VB_Konstante.Rahmen(d).UWert, -1) & ")")
            SetItemData(Auswahl_Rahmen, Anzahl, d)
            Anzahl = Anzahl + 1
        Next

        ' Auswahl Abstandshalter
        Anzahl = 0
        For d = 0 To VB_Anzahl_Abstandshalter
            ' The spacer entries follow the same pattern as the frame entries, with the U-value in
            ' brackets and the code equal to the catalogue index.
            Auswahl_Abstandshalter.Items.Add(VB_Konstante.Abstandshalter(d).Name & "  (" & FormatNumber(VB_Konstante.Abstandshalter(d).UWert, -1) & ")")
            SetItemData(Auswahl_Abstandshalter, Anzahl, d)
            Anzahl = Anzahl + 1
        Next

        ' Auswahl Nutzungsart
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Dachfenster))
        ' Only this first use type is translated through MySprache. The three entries after it are
        ' fixed German strings and stay the same in every language.
        SetItemData(Auswahl_Nutzungsart, 0, 0)

        Auswahl_Nutzungsart.Items.Add("Glasdach")
        SetItemData(Auswahl_Nutzungsart, 1, 1)

        Auswahl_Nutzungsart.Items.Add("Lichtband")
        SetItemData(Auswahl_Nutzungsart, 2, 2)

        Auswahl_Nutzungsart.Items.Add("Lichtkuppel")
        SetItemData(Auswahl_Nutzungsart, 3, 3)

        ' Auswahl Himmelsrichtung
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        ' The fixed compass directions get codes from -8 to 0. Positive codes are left for the
        ' roof references added below, so the sign of the code shows whether a fixed direction or
        ' a roof was chosen.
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
        ' Horizontal is last in the list at position 8 but has the lowest code, -8. This is why
        ' the roof loop below starts counting from position 8.
        SetItemData(Auswahl_Himmelsrichtung, 8, -8)

        ' Weitere Himmelsrichtung
        Dim i As Single
        Dim Index As Single

        ' Index holds the last used list position. Each added roof goes to Index + 1, so positions
        ' stay in a row even when a roof is skipped.
        Index = 8

        For i = 1 To VB_Anzahl_BT_Dach
            With VB_BT_Dach(i)
                ' Roofs with an empty Bezeichnung are skipped. For roofs 1 to 3 where roof 2 has
                ' no name, position 9 gets code 1 and position 10 gets code 3.
                If .Bezeichnung <> "" Then
                    ' The caption shows the roof's name, its number and Himmelsrichtung_Lang, so
                    ' the user can choose a direction by the roof it comes from.
                    Auswahl_Himmelsrichtung.Items.Add(.Bezeichnung & " (" & MySprache(My.Settings.Beschriftung_Dach_Nr) & " " & i & " - " & .Himmelsrichtung_Lang & ")")
                    SetItemData(Auswahl_Himmelsrichtung, Index + 1, i)
                    Index = Index + 1
                End If
            End With
        Next

        ' Auswahl Zone 1 und 2 (Lage Bauteil)
        Anzahl = 0

        ' Only active zones are listed, and the code is the zone number. If only zones 1 and 3 are
        ' active, position 0 gets code 1 and position 1 gets code 3, so the position cannot be
        ' used as the zone number.
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv = True Then
                Auswahl_Zone1.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " " & "(" & VB_Zonen(i).Bezeichnung & ")")
                SetItemData(Auswahl_Zone1, Anzahl, i)
                ' Both zone lists get the same entry at the same position with the same code, so a
                ' position means the same zone in either list.
                Auswahl_Zone2.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " " & "(" & VB_Zonen(i).Bezeichnung & ")")
                SetItemData(Auswahl_Zone2, Anzahl, i)
                Anzahl = Anzahl + 1
            End If
        Next

        ' Auswahl Sonnenschutz Art und Typ
        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_0))
        ' All 18 kinds of sun protection have codes equal to their positions, from 0 to 17. The
        ' three sun protection types after them follow the same pattern with codes 0 to 2.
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

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_14))
        SetItemData(Auswahl_Sonnenschutz_Art, 14, 14)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_15))
        SetItemData(Auswahl_Sonnenschutz_Art, 15, 15)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_16))
        SetItemData(Auswahl_Sonnenschutz_Art, 16, 16)

        Auswahl_Sonnenschutz_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_17))
        SetItemData(Auswahl_Sonnenschutz_Art, 17, 17)

        Auswahl_Sonnenschutz_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_Typ_0))
        SetItemData(Auswahl_Sonnenschutz_Typ, 0, 0)

        Auswahl_Sonnenschutz_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_Typ_1))
        SetItemData(Auswahl_Sonnenschutz_Typ, 1, 1)

        Auswahl_Sonnenschutz_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_Typ_2))
        SetItemData(Auswahl_Sonnenschutz_Typ, 2, 2)

        ' Verschattung
        ' Auswahl Horizontwinkel
        Auswahl_Horizontwinkel.Items.Add("0°")
        ' The horizon angle code is the step number, not the degree value. For example, "20°" has
        ' code 2, and each step is 10°.
        SetItemData(Auswahl_Horizontwinkel, 0, 0)

        Auswahl_Horizontwinkel.Items.Add("10°")
        SetItemData(Auswahl_Horizontwinkel, 1, 1)

        Auswahl_Horizontwinkel.Items.Add("20°")
        SetItemData(Auswahl_Horizontwinkel, 2, 2)

        Auswahl_Horizontwinkel.Items.Add("30°")
        SetItemData(Auswahl_Horizontwinkel, 3, 3)

        Auswahl_Horizontwinkel.Items.Add("40°")
        SetItemData(Auswahl_Horizontwinkel, 4, 4)

        ' Auswahl Überhangwinkel
        Auswahl_Ueberhangwinkel.Items.Add("0°")
        ' The overhang angles are not evenly spaced. 0°, 30°, 45° and 60° get codes 0 to 3, so
        ' code 2 means 45°, not 20°, and the degree value cannot be worked out from the code.
        SetItemData(Auswahl_Ueberhangwinkel, 0, 0)

        Auswahl_Ueberhangwinkel.Items.Add("30°")
        SetItemData(Auswahl_Ueberhangwinkel, 1, 1)

        Auswahl_Ueberhangwinkel.Items.Add("45°")
        SetItemData(Auswahl_Ueberhangwinkel, 2, 2)

        Auswahl_Ueberhangwinkel.Items.Add("60°")
        SetItemData(Auswahl_Ueberhangwinkel, 3, 3)

        ' Auswahl Seitenwinkel
        Auswahl_Seitenwinkel.Items.Add("0°")
        ' The side angles use the same four values and codes 0 to 3 as the overhang angles.
        SetItemData(Auswahl_Seitenwinkel, 0, 0)

        Auswahl_Seitenwinkel.Items.Add("30°")
        SetItemData(Auswahl_Seitenwinkel, 1, 1)

        Auswahl_Seitenwinkel.Items.Add("45°")
        SetItemData(Auswahl_Seitenwinkel, 2, 2)

        Auswahl_Seitenwinkel.Items.Add("60°")
        SetItemData(Auswahl_Seitenwinkel, 3, 3)

        ' Sprache

        ' Register
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        ' The tab captions are set by position, so the tab control must have at least two tabs,
        ' with General first and the reduction factors second.
        UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl1.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Tab_Abminderungsfaktoren)

        ' Gruppen
        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        ' The DIN 10077 group gets the same General caption as the first group.
        Frame_DIN10077.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Herstellerwerte.Text = MySprache(My.Settings.Beschriftung_Herstellerwerte)
        ' The zone frame caption joins two translated texts, with the multi-zone model part in
        ' brackets.
        Frame_Zone.Text = MySprache(My.Settings.Beschriftung_Zonenzuordnung) & " (" & MySprache(My.Settings.Beschriftung_Mehr_Zonen_Modell) & ")"

        ' Berechnungsart
        Label_Berechnungsart.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)

        ' Felder 
        Label_Herstellerwerte_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Herstellerwerte_UWert.Text = MySprache(My.Settings.Beschriftung_UWert_Fenster)
        Label_Herstellerwerte_GWert.Text = MySprache(My.Settings.Beschriftung_GWert)

        Label_Geometrie.Text = MySprache(My.Settings.Beschriftung_Geometrie)
        ' The unit in square brackets is added after the translation, so it is the same in every
        ' language.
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
        Label_Zuordnung.Text = MySprache(My.Settings.Beschriftung_Zuordnung)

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

        Label_Horizontwinkel_2.Text = MySprache(My.Settings.Beschriftung_Horizontwinkel)
        Label_Ueberhangwinkel_2.Text = MySprache(My.Settings.Beschriftung_Ueberhangwinkel)
        Label_Seitenwinkel_2.Text = MySprache(My.Settings.Beschriftung_Seitenwinkel)
        Label_Rahmenanteil.Text = MySprache(My.Settings.Beschriftung_Rahmenanteil)

        ' Tageslicht
        Label_Tageslichtbereich.Text = MySprache(My.Settings.Beschriftung_Tageslichtbereich)
        Label_Tageslichtbereich_Breite.Text = MySprache(My.Settings.Beschriftung_Tageslichtbereich_Breite)
        Label_Tageslichtbereich_Tiefe.Text = MySprache(My.Settings.Beschriftung_Tageslichtbereich_Tiefe)

        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)

        Button_Berechnen.Text = MySprache(My.Settings.Beschriftung_Berechnen)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ' Info für Fenster ohne DIN 18599
        If VB_Typ = 0 Then
            ' When the type is 0, the zone frame is hidden. Any other type value leaves the zone
            ' and daylight controls visible.
            Frame_Zone.Visible = False

            ' Tageslicht
            Label_Tageslichtbereich.Visible = False
            Label_Tageslichtbereich_Breite.Visible = False
            Label_Tageslichtbereich_Tiefe.Visible = False
            Einheit_Tageslichtbereich_Tiefe.Visible = False
            Einheit_Tageslichtbereich_Breite.Visible = False
            Text_Tageslichtbereich_Tiefe.Visible = False
            Text_Tageslichtbereich_Breite.Visible = False
            ' The theta and D65 labels and the TD65 manufacturer field are hidden along with the
            ' daylight area inputs.
            Label_Teta.Visible = False
            Label_D65.Visible = False
            Einheit_Herstellerwerte_TD65.Visible = False
            Text_Herstellerwerte_TD65.Visible = False
        End If
    End Sub

End Class
