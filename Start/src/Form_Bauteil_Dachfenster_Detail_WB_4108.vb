' Provides the edit dialog for one roof-window record in VB_BT_Dachfenster, chosen by the number
' passed to the constructor. The constructor fills every selection list with a caption and an
' item-data code, so the list position and the stored code can differ. Load then selects the
' entries whose code matches the record and fills the text boxes, and Aktualisieren shows a
' preview of area and U-value. Selection handlers copy catalog or reference values into the text
' boxes. OK converts and writes everything back; the Sofortbeenden flag decides whether OnClosing
' asks before the dialog closes.
Option Explicit On

Imports DLL_Structure
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Bauteil_Dachfenster_Detail_WB_4108

#Region "Variablendeklaration"
    ''' <summary>
    ''' Index of the edited record in VB_BT_Dachfenster, kept as Single and converted with CInt
    ''' wherever it is used; Load and Button_OK both read and write this same element.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single
    ''' <summary>
    ''' 0 means a close must be confirmed in OnClosing; OK and Cancel set it to 1 before calling
    ''' Close so that no prompt appears on those paths.
    ''' </summary>
    Dim Sofortbeenden As Single = 0
#End Region

#Region "Allgemeine Funktionsaufrufe/Texte/Größe ..."

    ''' <summary>
    ''' All lists are filled here, before Load runs, because Load finds the stored values by
    ''' searching the item data of these entries; an empty list would leave the matching control
    ''' unselected.
    ''' </summary>
    Public Sub New(ByVal Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl1)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        GroupBoxStyle(VB_Version.Optik, Frame_DIN10077)
        GroupBoxStyle(VB_Version.Optik, Frame_Herstellerwerte)
        GroupBoxStyle(VB_Version.Optik, Frame_Abminderungsfaktor)
        VB_Nummer_Bauteil = Nummer_Bauteil

        'Berechnungsart
        Auswahl_Berechnungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Berechnungsart_1))
        ' Only codes 0 and 2 are offered, so position 1 carries code 2; Load and OK must always go
        ' through the item data, never the position.
        SetItemData(Auswahl_Berechnungsart, 0, 0)

        Auswahl_Berechnungsart.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Berechnungsart_3))
        SetItemData(Auswahl_Berechnungsart, 1, 2)

        ' a walks the source index and i the list position; in the three catalog loops both start
        ' at 0 and rise together, so the code at each position equals its catalog index (third
        ' entry: position 2, code 2).
        Dim a As Single
        Dim i As Single = 0

        'Verglasung
        For a = 0 To VB_Anzahl_Verglasung
            ' The caption adds the catalog U-value; FormatNumber with -1 uses the default number
            ' of decimal places of the current culture.
            Auswahl_Verglasung.Items.Add(VB_Konstante.Verglasung(CInt(a)).Name & "  (" & FormatNumber(VB_Konstante.Verglasung(CInt(a)).UWert, -1) & ")")
            SetItemData(Auswahl_Verglasung, CInt(i), CInt(a))
            i = i + 1
        Next a

        'Rahmen
        i = 0
        For a = 0 To VB_Anzahl_Rahmen
            Auswahl_Rahmen.Items.Add(VB_Konstante.Rahmen(CInt(a)).Name & "  (" & FormatNumber(VB_Konstante.Rahmen(CInt(a)).UWert, -1) & ")")
            SetItemData(Auswahl_Rahmen, CInt(i), CInt(a))
            i = i + 1
        Next a

        'Abstandshalter
        i = 0
        For a = 0 To VB_Anzahl_Abstandshalter
            Auswahl_Abstandshalter.Items.Add(VB_Konstante.Abstandshalter(CInt(a)).Name & "  (" & FormatNumber(VB_Konstante.Abstandshalter(CInt(a)).UWert, -1) & ")")
            SetItemData(Auswahl_Abstandshalter, CInt(i), CInt(a))
            i = i + 1
        Next a

        'Nutzungsart
        Auswahl_Nutzungsart.Items.Add(MySprache(My.Settings.Beschriftung_Dachfenster))
        SetItemData(Auswahl_Nutzungsart, 0, 0)

        ' This caption is a fixed text, not looked up through MySprache, and it stores code 3, so
        ' positions 0 and 1 carry codes 0 and 3.
        Auswahl_Nutzungsart.Items.Add("Lichtkuppel")
        SetItemData(Auswahl_Nutzungsart, 1, 3)

        'Zuordnung
        Auswahl_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        ' The nine fixed orientation entries fill positions 0 to 8 and store codes from -7 to 0,
        ' plus -8 at position 8; roof entries added below store positive roof numbers, so the two
        ' groups cannot collide.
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

        ' f holds the last used list position; it starts at 8, so the first roof entry lands at
        ' position 9.
        Dim f As Single
        f = 8

        ' Roofs are numbered from 1, and those with an empty Bezeichnung are skipped, so positions
        ' do not follow roof numbers: with roofs 1 and 3 named and roof 2 empty, positions 9 and
        ' 10 carry codes 1 and 3.
        For a = 1 To VB_Anzahl_BT_Dach
            With VB_BT_Dach(CInt(a))
                If (.Bezeichnung <> "") Then
                    Auswahl_Himmelsrichtung.Items.Add(.Bezeichnung & " (" & MySprache(My.Settings.Beschriftung_Dach_Nr) & " " & a & " - " & .Himmelsrichtung_Lang & ")")
                    SetItemData(Auswahl_Himmelsrichtung, CInt(f + 1), CInt(a))
                    f = f + 1
                End If
            End With
        Next a

        'Referenzbauteil
        Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
        ' Code 0 means no reference window; Referenzbauteil_Auswahl reads that code as the signal
        ' to let the manufacturer values be typed in by hand.
        SetItemData(Auswahl_Referenzbauteil, 0, 0)

        ' Position 0 is already taken by the entry above, so reference window a goes to position a
        ' and stores code a.
        i = 1
        For a = 1 To VB_Anzahl_Referenzfenster
            Auswahl_Referenzbauteil.Items.Add(MySprache(My.Settings.Beschriftung_Fenster) & " " & a & " (" & (VB_Referenzfenster(CInt(a)).Bezeichnung) & ")")
            SetItemData(Auswahl_Referenzbauteil, CInt(i), CInt(a))
            i = i + 1
        Next a

        'Sonnenschutz Art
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

        'Horizontwinkel
        Auswahl_Horizontwinkel.Items.Add("0°")
        ' The three angle lists store codes 0, 1, 2 … rather than the degrees shown, so
        ' Faktor_F_h, Faktor_F_o and Faktor_F_f hold these codes.
        SetItemData(Auswahl_Horizontwinkel, 0, 0)

        Auswahl_Horizontwinkel.Items.Add("10°")
        SetItemData(Auswahl_Horizontwinkel, 1, 1)

        Auswahl_Horizontwinkel.Items.Add("20°")
        SetItemData(Auswahl_Horizontwinkel, 2, 2)

        Auswahl_Horizontwinkel.Items.Add("30°")
        SetItemData(Auswahl_Horizontwinkel, 3, 3)

        Auswahl_Horizontwinkel.Items.Add("40°")
        SetItemData(Auswahl_Horizontwinkel, 4, 4)

        'Überhangwinkel
        Auswahl_Ueberhangwinkel.Items.Add("0°")
        SetItemData(Auswahl_Ueberhangwinkel, 0, 0)

        Auswahl_Ueberhangwinkel.Items.Add("30°")
        SetItemData(Auswahl_Ueberhangwinkel, 1, 1)

        Auswahl_Ueberhangwinkel.Items.Add("45°")
        SetItemData(Auswahl_Ueberhangwinkel, 2, 2)

        Auswahl_Ueberhangwinkel.Items.Add("60°")
        SetItemData(Auswahl_Ueberhangwinkel, 3, 3)

        'Seitenwinkel
        Auswahl_Seitenwinkel.Items.Add("0°")
        SetItemData(Auswahl_Seitenwinkel, 0, 0)

        Auswahl_Seitenwinkel.Items.Add("30°")
        SetItemData(Auswahl_Seitenwinkel, 1, 1)

        Auswahl_Seitenwinkel.Items.Add("45°")
        SetItemData(Auswahl_Seitenwinkel, 2, 2)

        Auswahl_Seitenwinkel.Items.Add("60°")
        SetItemData(Auswahl_Seitenwinkel, 3, 3)

        'Bauteilnachweis
        Auswahl_Bauteilnachweis.Items.Add(MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0))
        ' Codes are 0 and 11 to 18, so from position 1 onward the code is the position plus 10.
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

        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl1.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Tab_Abminderungsfaktoren)
        ' This tab is reached by its key rather than by its index, so the show and hide step below
        ' depends on that key staying "BTN".
        UltraTabControl1.Tabs("BTN").Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis)

        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        ' This frame is given the same caption as Frame_Allgemeines.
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
        Label_Horizontwinkel_2.Text = MySprache(My.Settings.Beschriftung_Horizontwinkel)
        Label_Ueberhangwinkel_2.Text = MySprache(My.Settings.Beschriftung_Ueberhangwinkel)
        Label_Seitenwinkel_2.Text = MySprache(My.Settings.Beschriftung_Seitenwinkel)
        Label_Rahmenanteil.Text = MySprache(My.Settings.Beschriftung_Rahmenanteil)
        Check_Berechnung_Fensterflaechenanteil.Text = MySprache(My.Settings.Beschriftung_Berechnung_Fensterflaechenanteil)
        Button_Berechnen.Text = MySprache(My.Settings.Beschriftung_Berechnen)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)



        ' The component-proof tab is shown only when the building type code is 4; for every other
        ' value it stays hidden.
        If (VB_Allgemein.Wohnbau.Gebaeudetyp = 4) Then
            UltraTabControl1.Tabs("BTN").Visible = True
        Else
            UltraTabControl1.Tabs("BTN").Visible = False
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Each search loop sets SelectedIndex where the item data equals the stored value; if nothing
    ''' matches, that list keeps no selection. Setting SelectedIndex fires the SelectedIndexChanged
    ''' handlers, which overwrite text boxes with catalog values, so the order of steps below
    ''' matters.
    ''' </summary>
    Private Sub Form_Bauteil_Dachfenster_Detail_WB_4108_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim a As Single
        With VB_BT_Dachfenster(CInt(VB_Nummer_Bauteil))

            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            'Berechnungsart
            For a = 0 To Auswahl_Berechnungsart.Items.Count - 1
                ' Selecting here runs Auswahl_Berechnungsart_SelectedIndexChanged, which shows
                ' either the calculation frame or the manufacturer frame.
                If (GetItemData(Auswahl_Berechnungsart, CInt(a)) = .Berechnungsart) Then Auswahl_Berechnungsart.SelectedIndex = CInt(a)
            Next a

            'Herstellerwerte
            FormelControl_Flaeche.Wert = CSng(FormatNumber(.Herstellerwerte_Flaeche))
            FormelControl_Flaeche.Formel = .Herstellerwerte_Flaeche_Formel
            Text_Herstellerwerte_UWert.Text = CStr(.Herstellerwerte_UWert)
            Text_Herstellerwerte_GWert.Text = CStr(.Herstellerwerte_GWert)

            ' This runs after the manufacturer values were filled in; when the stored reference is
            ' not 0, the selection handler replaces them with the reference window's U and g
            ' values and locks both boxes.
            For a = 0 To Auswahl_Referenzbauteil.Items.Count - 1
                If (GetItemData(Auswahl_Referenzbauteil, CInt(a)) = .Referenzfenster) Then Auswahl_Referenzbauteil.SelectedIndex = CInt(a)
            Next a

            'Geometriedaten
            Text_Breite.Text = CStr(.Fensterbreite)
            Text_Hoehe.Text = CStr(.Fensterhoehe)
            Text_Rahmendicke.Text = CStr(.Rahmendicke)
            Text_Anzahl.Text = CStr(.Fensteranzahl)

            For a = 0 To Auswahl_Verglasung.Items.Count - 1
                If (GetItemData(Auswahl_Verglasung, CInt(a)) = .Verglasung_Auswahl) Then Auswahl_Verglasung.SelectedIndex = CInt(a)
            Next a

            ' Written after the glazing selection, whose handler has just put in catalog values,
            ' so the record's own stored U and g values take precedence.
            Text_UWert_Verglasung.Text = CStr(.Verglasung.UWert)
            Text_GWert.Text = CStr(.Verglasung.GWert)

            For a = 0 To Auswahl_Rahmen.Items.Count - 1
                If (GetItemData(Auswahl_Rahmen, CInt(a)) = .Rahmen_Auswahl) Then Auswahl_Rahmen.SelectedIndex = CInt(a)
            Next a

            ' Same order as for glazing: the stored frame U-value replaces the catalog value
            ' written by the selection handler.
            Text_UWert_Rahmen.Text = CStr(.Rahmen.UWert)

            For a = 0 To Auswahl_Abstandshalter.Items.Count - 1
                If (GetItemData(Auswahl_Abstandshalter, CInt(a)) = .Abstandshalter_Auswahl) Then Auswahl_Abstandshalter.SelectedIndex = CInt(a)
            Next a

            ' The stored spacer U-value replaces the catalog value written by the selection
            ' handler.
            Text_UWert_Abstandshalter.Text = CStr(.Abstandshalter.UWert)

            'Zuordnung
            For a = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If (GetItemData(Auswahl_Nutzungsart, CInt(a)) = .Nutzungsart) Then Auswahl_Nutzungsart.SelectedIndex = CInt(a)
            Next a

            Text_Neigung.Text = CStr(.Neigung)

            For a = 0 To Auswahl_Himmelsrichtung.Items.Count - 1
                If (GetItemData(Auswahl_Himmelsrichtung, CInt(a)) = .Himmelsrichtung) Then Auswahl_Himmelsrichtung.SelectedIndex = CInt(a)
            Next a

            'Verschattung
            For a = 0 To Auswahl_Sonnenschutz_Art.Items.Count - 1
                If (GetItemData(Auswahl_Sonnenschutz_Art, CInt(a)) = .Sonnenschutz_Art) Then Auswahl_Sonnenschutz_Art.SelectedIndex = CInt(a)
            Next a

            ' CheckedChanged fires only when the value actually changes; for a stored False on a
            ' box that starts unchecked, no event fires and the angle lists stay enabled.
            Check_Verschattung_Standard.Checked = .Verschattung_Standard

            For a = 0 To Auswahl_Horizontwinkel.Items.Count - 1
                If (GetItemData(Auswahl_Horizontwinkel, CInt(a)) = .Faktor_F_h) Then Auswahl_Horizontwinkel.SelectedIndex = CInt(a)
            Next a

            For a = 0 To Auswahl_Ueberhangwinkel.Items.Count - 1
                If (GetItemData(Auswahl_Ueberhangwinkel, CInt(a)) = .Faktor_F_o) Then Auswahl_Ueberhangwinkel.SelectedIndex = CInt(a)
            Next a

            For a = 0 To Auswahl_Seitenwinkel.Items.Count - 1
                If (GetItemData(Auswahl_Seitenwinkel, CInt(a)) = .Faktor_F_f) Then Auswahl_Seitenwinkel.SelectedIndex = CInt(a)
            Next a

            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil

            'Bauteilnachweis
            For a = 0 To Auswahl_Bauteilnachweis.Items.Count - 1
                If (GetItemData(Auswahl_Bauteilnachweis, CInt(a)) = .Bauteilverfahren) Then Auswahl_Bauteilnachweis.SelectedIndex = CInt(a)
            Next a
        End With

        ' Runs once every text box is filled, so the preview labels match the loaded record.
        Aktualisieren()

    End Sub

    Private Sub Button_Berechnen_Click(sender As System.Object, e As System.EventArgs) Handles Button_Berechnen.Click
        Aktualisieren()
    End Sub

    ''' <summary>
    ''' Computes the preview only: area is width × height × count, and the U-value comes from
    ''' Class_Fenster. No record is changed here. Any conversion or calculation error is swallowed,
    ''' so the labels keep their previous text.
    ''' </summary>
    Private Sub Aktualisieren()
        Dim Fensterflaeche As Single
        Dim UWert As Single

        Try
            'Fensterfläche
            Fensterflaeche = CSng(Text_Breite.Text * Text_Hoehe.Text * Text_Anzahl.Text)

            'U-Werte
            Dim Dachfenster As New Class_Fenster

            ' Clear runs first, so no value from an earlier state of the object takes part in the
            ' calculation.
            Call Dachfenster.Clear()

            Dachfenster.Breite = CSng(Text_Breite.Text)
            Dachfenster.Hoehe = CSng(Text_Hoehe.Text)
            Dachfenster.Rahmendicke = CSng(Text_Rahmendicke.Text)

            Dachfenster.U_Wert_Verglasung = CSng(Text_UWert_Verglasung.Text)
            Dachfenster.U_Wert_Rahmen = CSng(Text_UWert_Rahmen.Text)
            Dachfenster.U_Wert_Abstandshalter = CSng(Text_UWert_Abstandshalter.Text)

            ' Must run after all six inputs are set, because UWERT is read from the object only
            ' after this call.
            Dachfenster.Berechnung_Fenster()

            UWert = Dachfenster.UWERT

            Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche) & ": " & FormatNumber(Fensterflaeche, -1) & " [m²]"
            Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(UWert, -1) & " [W/(m²K)]"

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty name blocks saving and keeps the dialog open. Otherwise the numeric fields are
    ''' converted first; if one cannot be converted, nothing is written, the error is shown and the
    ''' dialog stays open.
    ''' </summary>
    Private Sub Button_OK_Click(sender As System.Object, e As System.EventArgs) Handles Button_OK.Click
        Try

            If (Text_Bezeichnung.Text = "") Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            Else
                ' Every numeric field is converted once before anything is written.
                Dim Zahlenpruefung As Single = CSng(Text_Herstellerwerte_UWert.Text) + CSng(Text_Herstellerwerte_GWert.Text) + CSng(Text_Breite.Text) + CSng(Text_Hoehe.Text) + CSng(Text_Rahmendicke.Text) + CSng(Text_Anzahl.Text) + CSng(Text_UWert_Verglasung.Text) + CSng(Text_GWert.Text) + CSng(Text_UWert_Rahmen.Text) + CSng(Text_UWert_Abstandshalter.Text) + CSng(Text_Neigung.Text)
                ' Hidden before writing; the Catch block makes the dialog visible again if
                ' anything fails.
                Me.Visible = False

                With VB_BT_Dachfenster(CInt(VB_Nummer_Bauteil))
                    .Bezeichnung = Text_Bezeichnung.Text
                    .Aktiv = CheckAktiv.Checked
                    ' Lists store their item-data code, not the position, which matches the way
                    ' Load searches for these values.
                    .Berechnungsart = GetItemData(Auswahl_Berechnungsart, Auswahl_Berechnungsart.SelectedIndex)
                    ' The area comes from the formula control's value and is not part of the
                    ' number check above.
                    .Herstellerwerte_Flaeche = FormelControl_Flaeche.Wert
                    .Herstellerwerte_Flaeche_Formel = FormelControl_Flaeche.Formel
                    .Herstellerwerte_UWert = CSng(Text_Herstellerwerte_UWert.Text)
                    .Herstellerwerte_GWert = CSng(Text_Herstellerwerte_GWert.Text)
                    .Referenzfenster = GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex)
                    .Fensterbreite = CSng(Text_Breite.Text)
                    .Fensterhoehe = CSng(Text_Hoehe.Text)
                    .Rahmendicke = CSng(Text_Rahmendicke.Text)
                    .Fensteranzahl = CSng(Text_Anzahl.Text)
                    .Verglasung_Auswahl = GetItemData(Auswahl_Verglasung, Auswahl_Verglasung.SelectedIndex)
                    .Verglasung.UWert = CSng(Text_UWert_Verglasung.Text)
                    .Verglasung.GWert = CSng(Text_GWert.Text)
                    .Rahmen_Auswahl = GetItemData(Auswahl_Rahmen, Auswahl_Rahmen.SelectedIndex)
                    .Rahmen.UWert = CSng(Text_UWert_Rahmen.Text)
                    .Abstandshalter_Auswahl = GetItemData(Auswahl_Abstandshalter, Auswahl_Abstandshalter.SelectedIndex)
                    .Abstandshalter.UWert = CSng(Text_UWert_Abstandshalter.Text)
                    .Nutzungsart = GetItemData(Auswahl_Nutzungsart, Auswahl_Nutzungsart.SelectedIndex)
                    .Neigung = CSng(Text_Neigung.Text)
                    .Himmelsrichtung = GetItemData(Auswahl_Himmelsrichtung, Auswahl_Himmelsrichtung.SelectedIndex)
                    .Sonnenschutz_Art = GetItemData(Auswahl_Sonnenschutz_Art, Auswahl_Sonnenschutz_Art.SelectedIndex)
                    .Verschattung_Standard = Check_Verschattung_Standard.Checked
                    .Faktor_F_h = GetItemData(Auswahl_Horizontwinkel, Auswahl_Horizontwinkel.SelectedIndex)
                    .Faktor_F_o = GetItemData(Auswahl_Ueberhangwinkel, Auswahl_Ueberhangwinkel.SelectedIndex)
                    .Faktor_F_f = GetItemData(Auswahl_Seitenwinkel, Auswahl_Seitenwinkel.SelectedIndex)
                    .Berechnung_Fensterflaechenanteil = Check_Berechnung_Fensterflaechenanteil.Checked
                    .Bauteilverfahren = GetItemData(Auswahl_Bauteilnachweis, Auswahl_Bauteilnachweis.SelectedIndex)

                End With
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Visible = True
            Exit Sub
        End Try
        ' Set before Close so OnClosing skips the discard prompt. This line runs only after the
        ' values were written.
        Sofortbeenden = 1
        ' Because Sofortbeenden is already 1, OnClosing neither asks nor calls formschliessen
        ' again, so this path calls it exactly once.
        formschliessen(Me.Name)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves the record untouched and closes without asking; every change made in the dialog is
    ''' dropped.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As System.Object, e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False

        Sofortbeenden = 1

        formschliessen(Me.Name)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Covers closes started any other way, for example the title-bar close button, while
    ''' Sofortbeenden is still 0. Answering No cancels the close and shows the form again; Yes calls
    ''' formschliessen and lets the close go on.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        Dim Antwort As Single

        ' A value of 1 means OK or Cancel has already called formschliessen, so the whole prompt
        ' is skipped.
        If (Sofortbeenden = 0) Then

            Antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), vbYesNo, MySprache(My.Settings.Meldung_Achtung))
            If (Antwort = vbNo) Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all the numeric text boxes: text that IsNumeric rejects, such as "abc" or
    ''' an empty box, is replaced by 0 and focus goes back to that box. Text and Select are reached
    ''' through late binding on sender.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Breite.LostFocus, Text_Hoehe.LostFocus, Text_Rahmendicke.LostFocus, Text_GWert.LostFocus, Text_UWert_Verglasung.LostFocus, Text_UWert_Rahmen.LostFocus, Text_UWert_Abstandshalter.LostFocus, Text_Anzahl.LostFocus, Text_Rahmenanteil.LostFocus, Text_Herstellerwerte_GWert.LostFocus, Text_Herstellerwerte_UWert.LostFocus, Text_Neigung.LostFocus
        If Not IsNumeric(sender.Text) Then
            sender.text = 0
            sender.select()
        End If
    End Sub

    Private Sub Auswahl_Berechnungsart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Berechnungsart.SelectedIndexChanged
        Dim Auswahl As Single
        Auswahl = CSng(GetItemData(Auswahl_Berechnungsart, Auswahl_Berechnungsart.SelectedIndex))

        ' Code 0 shows the calculation frame, its result labels and the calculate button; code 2
        ' shows the manufacturer frame and hides the calculation parts.
        Select Case Auswahl
            Case Is = 0
                Frame_Herstellerwerte.Visible = False
                Frame_DIN10077.Visible = True
                Label_Flaeche.Visible = True
                Label_UWert.Visible = True
                Button_Berechnen.Visible = True
            Case Is = 1
            Case Is = 2
                Frame_Herstellerwerte.Visible = True
                Frame_DIN10077.Visible = False
                Label_Flaeche.Visible = False
                Label_UWert.Visible = False
                Button_Berechnen.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' While the standard shading box is checked, the three angle lists are locked, but their
    ''' selections stay in place and are still saved by OK.
    ''' </summary>
    Private Sub Check_Verschattung_Standard_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Verschattung_Standard.CheckedChanged
        If (Check_Verschattung_Standard.Checked = True) Then
            Auswahl_Horizontwinkel.Enabled = False
            Auswahl_Ueberhangwinkel.Enabled = False
            Auswahl_Seitenwinkel.Enabled = False
        Else
            Auswahl_Horizontwinkel.Enabled = True
            Auswahl_Ueberhangwinkel.Enabled = True
            Auswahl_Seitenwinkel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each glazing change overwrites both text boxes with catalog values, which discards any value
    ''' typed in by hand.
    ''' </summary>
    Private Sub Auswahl_Verglasung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Verglasung.SelectedIndexChanged
        Dim Auswahl As Single
        Auswahl = CSng(GetItemData(Auswahl_Verglasung, Auswahl_Verglasung.SelectedIndex))

        Text_UWert_Verglasung.Text = FormatNumber(VB_Konstante.Verglasung(CInt(Auswahl)).UWert, -1)
        Text_GWert.Text = FormatNumber(VB_Konstante.Verglasung(CInt(Auswahl)).GWert, -1)
    End Sub

    ''' <summary>
    ''' Overwrites any hand-typed frame U-value with the catalog value of the selected frame.
    ''' </summary>
    Private Sub Auswahl_Rahmen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Rahmen.SelectedIndexChanged
        Dim Auswahl As Single
        Auswahl = CSng(GetItemData(Auswahl_Rahmen, Auswahl_Rahmen.SelectedIndex))

        Text_UWert_Rahmen.Text = FormatNumber(VB_Konstante.Rahmen(CInt(Auswahl)).UWert, -1)
    End Sub

    ''' <summary>
    ''' Overwrites any hand-typed spacer U-value with the catalog value of the selected spacer.
    ''' </summary>
    Private Sub Auswahl_Abstandshalter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Abstandshalter.SelectedIndexChanged
        Dim Auswahl As Single
        Auswahl = CSng(GetItemData(Auswahl_Abstandshalter, Auswahl_Abstandshalter.SelectedIndex))

        Text_UWert_Abstandshalter.Text = FormatNumber(VB_Konstante.Abstandshalter(CInt(Auswahl)).UWert, -1)
    End Sub

    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Call Referenzbauteil_Auswahl(sender, e)
        Call Referenzbauteil_Auswahl(sender, e)
    End Sub
    ''' <summary>
    ''' Code 0 unlocks the manufacturer U and g boxes for typing; any other code locks them and
    ''' fills them from VB_Referenzfenster at that index. The result depends only on the current
    ''' selection. Errors are shown together with their stack trace instead of being passed on.
    ''' </summary>
    Private Sub Referenzbauteil_Auswahl(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Auswahl As Single

        Try
            Auswahl = CSng(GetItemData(Auswahl_Referenzbauteil, Auswahl_Referenzbauteil.SelectedIndex))

            If (Auswahl = 0) Then
                Text_Herstellerwerte_UWert.Enabled = True
                Text_Herstellerwerte_GWert.Enabled = True
            Else
                Text_Herstellerwerte_UWert.Enabled = False
                Text_Herstellerwerte_UWert.Text = FormatNumber(VB_Referenzfenster(CInt(Auswahl)).UWert, -1)
                Text_Herstellerwerte_GWert.Enabled = False
                Text_Herstellerwerte_GWert.Text = FormatNumber(VB_Referenzfenster(CInt(Auswahl)).GWert, -1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Entering a text box selects its whole content, so typing replaces the old value.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Text_Markieren(sender)
    End Sub
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                ' Select and Text are late-bound; a sender without them raises an exception, which
                ' the empty Catch below ignores.
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Pressing Enter moves focus forward to the next tab stop, searching inside containers and
    ''' wrapping around after the last control.
    ''' </summary>
    Private Sub Return_springen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        With sender
            ' Enter arrives as character code 13, the same value as Keys.Enter.
            If (Asc(e.KeyChar) = CInt(System.Windows.Forms.Keys.Enter)) Then
                Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            End If
        End With
    End Sub

End Class
