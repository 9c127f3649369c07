' Builds the detail dialog for one room's summer heat-protection entries, and does all of its work
' once, inside the constructor. The steps run in a fixed order: designer setup, then visual
' styling, then storing the room number, then filling the drop-down lists, then setting captions.
' The lists cover up to five windows (direction and shading) and the construction type. Each list
' entry gets a fixed integer code through the VB6 compatibility SetItemData call. The codes stay
' the same whatever language the captions come from, so the selected code, not the shown text,
' identifies a choice. Captions and tab texts are read from My.Settings entries passed through
' MySprache, and several controls share one entry.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-instance field that starts at 0 each time the form is created; nothing in the
    ''' constructor changes it.
    ''' </summary>
    Dim Sofortbeenden As Single = 0

    ''' <summary>
    ''' Receives the room number as a Single with no check, so 0, a negative or a fractional value
    ''' is stored in VB_Nummer_Raum unchanged. InitializeComponent has to stay the first statement,
    ''' because it creates the controls that every later line styles, fills or labels; moving code
    ''' above it would fail on controls that do not exist yet.
    ''' </summary>
    Public Sub New(Nummer_Raum As Single)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem Aufruf von InitializeComponent() hinzufügen.

        ' Optik-Version öffnen
        Call Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Both tab controls get the same look: UltraTabControl holds the main pages and
        ' UltraTabControlFenster the per-window pages, as the captions set further down show.
        Call Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Call Modul_Version.TabStyle(VB_Version.Optik, UltraTabControlFenster)
        ' The group boxes are styled one by one with the same VB_Version.Optik value, so a group
        ' box added in the designer later keeps its default look unless it gets its own call here.
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Flaechen)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Bauteile)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Auswertung)
        ' The general window frame and the five numbered window frames get the same style as the
        ' three frames of the first tab page above.
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Fenster_Allgemeines)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Fenster_1)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Fenster_2)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Fenster_3)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Fenster_4)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Fenster_5)

        ' Übergabe-Parameter (Raum) merken
        VB_Nummer_Raum = Nummer_Raum

        ' Nachweis Sommerlicher Wärmeschutz Auswahllisten initialisieren
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        ' SetItemData attaches an integer to the entry at the given index, so it has to follow the
        ' Add that created that index. It also relies on Add appending at the end; if the list
        ' sorted its entries, the index could point at a different caption.
        VB6.SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 0, -7)
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        ' The eight directions carry codes from -7 up to 0 in list order, so in this list the code
        ' is the index minus 7. For example, index 1 (west) carries -6 and index 3 (east) carries
        ' -4.
        VB6.SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        VB6.SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 2, -5)
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        VB6.SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 3, -4)
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        VB6.SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 4, -3)
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        VB6.SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        VB6.SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 6, -1)
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        ' Here 0 is the real code of the south-east entry, the last one at index 7, and not a
        ' missing value.
        VB6.SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 7, 0)

        ' The next four blocks repeat the same eight captions and codes for the other direction
        ' lists. A code therefore means the same direction in all five window lists, and a change
        ' to one block has to be copied into all of them.
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        VB6.SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 0, -7)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        VB6.SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        VB6.SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 2, -5)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        VB6.SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 3, -4)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        VB6.SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 4, -3)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        VB6.SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        VB6.SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 6, -1)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        VB6.SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 7, 0)

        ' Direction list for the window controls numbered 2. Only the pairing of each Add with the
        ' following SetItemData links a caption to its code, so the two lines of a pair must move
        ' together.
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        VB6.SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 0, -7)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        VB6.SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        VB6.SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 2, -5)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        VB6.SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 3, -4)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        VB6.SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 4, -3)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        VB6.SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        VB6.SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 6, -1)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        VB6.SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 7, 0)

        ' Direction list for the window controls numbered 3, with the same index-minus-7 codes:
        ' north at index 0 carries -7 and south-east at index 7 carries 0.
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        VB6.SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 0, -7)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        VB6.SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        VB6.SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 2, -5)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        VB6.SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 3, -4)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        VB6.SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 4, -3)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        VB6.SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        VB6.SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 6, -1)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        VB6.SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 7, 0)

        ' Last of the five direction lists, for the window controls numbered 4; its codes run from
        ' -7 to 0 like the others.
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        VB6.SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 0, -7)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        VB6.SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        VB6.SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 2, -5)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        VB6.SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 3, -4)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        VB6.SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 4, -3)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        VB6.SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        VB6.SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 6, -1)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        VB6.SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 7, 0)

        ' Shading lists get eleven entries whose code equals the list index, 0 to 10. For example,
        ' the caption from Beschriftung_Fenster_Sonnenschutz_SWS_6 sits at index 6 and carries
        ' code 6.
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 0, 0)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 1, 1)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 2, 2)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 3, 3)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_4))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 4, 4)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_5))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 5, 5)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_6))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 6, 6)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_7))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 7, 7)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_8))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 8, 8)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_9))
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 9, 9)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_10))
        ' Index 10 is the last shading entry. A twelfth option would need its own Add and
        ' SetItemData pair with index and code 11, repeated in all five shading lists.
        VB6.SetItemData(Auswahl_Fenster_0_Sonnenschutz, 10, 10)

        ' The remaining four shading lists receive the identical eleven entries, so a shading code
        ' means the same option for every window.
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 0, 0)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 1, 1)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 2, 2)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 3, 3)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_4))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 4, 4)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_5))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 5, 5)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_6))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 6, 6)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_7))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 7, 7)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_8))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 8, 8)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_9))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 9, 9)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_10))
        VB6.SetItemData(Auswahl_Fenster_1_Sonnenschutz, 10, 10)

        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 0, 0)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 1, 1)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 2, 2)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 3, 3)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_4))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 4, 4)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_5))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 5, 5)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_6))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 6, 6)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_7))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 7, 7)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_8))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 8, 8)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_9))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 9, 9)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_10))
        VB6.SetItemData(Auswahl_Fenster_2_Sonnenschutz, 10, 10)

        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 0, 0)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 1, 1)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 2, 2)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 3, 3)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_4))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 4, 4)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_5))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 5, 5)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_6))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 6, 6)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_7))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 7, 7)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_8))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 8, 8)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_9))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 9, 9)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_10))
        VB6.SetItemData(Auswahl_Fenster_3_Sonnenschutz, 10, 10)

        ' Last of the five shading lists, for the window controls numbered 4.
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 0, 0)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 1, 1)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 2, 2)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 3, 3)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_4))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 4, 4)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_5))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 5, 5)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_6))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 6, 6)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_7))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 7, 7)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_8))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 8, 8)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_9))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 9, 9)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_10))
        VB6.SetItemData(Auswahl_Fenster_4_Sonnenschutz, 10, 10)

        ' This list gets a single entry with code 0, so it offers exactly one choice after
        ' construction.
        Auswahl_Bauart_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Nachweis_Bauart_Berechnung_0)) ' = keine Berechnung
        VB6.SetItemData(Auswahl_Bauart_Berechnung, 0, 0)

        ' Three construction-type entries carry codes 0, 1 and 2, equal to their indexes. The code
        ' stays the same whatever language the caption is shown in.
        Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Nachweis_Bauart_0)) ' = leichte Bauart
        VB6.SetItemData(Auswahl_Bauart, 0, 0)
        Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Nachweis_Bauart_1)) ' = mittlere Bauart
        VB6.SetItemData(Auswahl_Bauart, 1, 1)
        Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Nachweis_Bauart_2)) ' = schwere Bauart
        VB6.SetItemData(Auswahl_Bauart, 2, 2)

        ' Sprache abhängige Texte anzeigen ....
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        ' From here on only captions are set, all after the lists have been filled. Each caption
        ' reads a My.Settings entry through MySprache, and some entries serve several controls;
        ' for example, Beschriftung_Bezeichnung labels both this form's name field and each
        ' window's name field.
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        ' Tabulator-Seite 1
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Flaeche)
        ' Main tab pages are addressed by position 0 to 3, so reordering the pages in the designer
        ' would put these captions on the wrong pages.
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Fenster)
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Bauteile)
        UltraTabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Auswertung)

        ' Fenster
        UltraTabControlFenster.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "1"
        ' Window tab captions join the shared window caption, a space and a number. Position 0
        ' shows 1, so a tab's number is its index plus one; for example, Tabs(4) shows 5.
        UltraTabControlFenster.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "2"
        UltraTabControlFenster.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "3"
        UltraTabControlFenster.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "4"
        UltraTabControlFenster.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "5"
        ' Rahmen-Beschriftung (Tab-Seite 1)
        Frame_Flaechen.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        ' Like Frame_Flaechen, these two frames reuse the settings entries of main tab pages 2 and
        ' 3, so each frame's caption matches its page's caption.
        Frame_Bauteile.Text = MySprache(My.Settings.Beschriftung_Bauteile)
        Frame_Auswertung.Text = MySprache(My.Settings.Beschriftung_Auswertung)

        ' Rahmen-Beschriftung (Tab-Seite 2)
        Frame_Fenster_Allgemeines.Text = MySprache(My.Settings.Beschriftung_SWS_Tab_Fenster_Allgemeines)
        ' Window frames are numbered 1 to 5 in both name and caption, while the window input
        ' controls below are numbered 0 to 4 in their names. The digits therefore differ by one
        ' and do not pair a control with its frame directly.
        Frame_Fenster_1.Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "1"
        Frame_Fenster_2.Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "2"
        Frame_Fenster_3.Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "3"
        Frame_Fenster_4.Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "4"
        Frame_Fenster_5.Text = MySprache(My.Settings.Beschriftung_Fenster) & " " & "5"
        ' The three area labels use their own SWS settings entries, unlike the window area labels
        ' below, which share the generic Beschriftung_Flaeche entry with the main area tab.
        Label_Grundflaeche.Text = MySprache(My.Settings.Beschriftung_SWS_Grundflaeche)
        Label_Ausssenwandflaeche.Text = MySprache(My.Settings.Beschriftung_SWS_Ausssenwandflaeche)
        Label_Deckenflaeche.Text = MySprache(My.Settings.Beschriftung_SWS_Deckenflaeche)

        ' Each window block sets the same seven captions in the same order: activation check box,
        ' name, area, g-value, tilt, direction and shading. Only the digit in the control names
        ' changes from block to block.
        Check_Fenster_0_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        Label_Fenster_0_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Fenster_0_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Fenster_0_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_0_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_0_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Fenster_0_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)

        ' Block for the controls numbered 1. Like the others it sets only Text, and this
        ' constructor selects no entry in any list filled above.
        Check_Fenster_1_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        Label_Fenster_1_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Fenster_1_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Fenster_1_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_1_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_1_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Fenster_1_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)

        ' Block for the controls numbered 2; its settings entries are the same as in the other
        ' window blocks, so translations change all five windows together.
        Check_Fenster_2_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        Label_Fenster_2_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Fenster_2_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Fenster_2_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_2_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_2_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Fenster_2_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)

        ' Block for the controls numbered 3, in the same seven-caption order as the blocks before
        ' it.
        Check_Fenster_3_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        Label_Fenster_3_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Fenster_3_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Fenster_3_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_3_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_3_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Fenster_3_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)

        ' Block for the controls numbered 4, the last of the five windows.
        Check_Fenster_4_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        Label_Fenster_4_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Fenster_4_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Fenster_4_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_4_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_4_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Fenster_4_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)

        ' Captions for the two construction-type lists filled earlier, the one with a single entry
        ' and the one with three entries.
        Label_Bauart_Berechnung.Text = MySprache(My.Settings.Beschriftung_Nachweis_Bauart_Berechnung)
        Label_Bauart.Text = MySprache(My.Settings.Beschriftung_Nachweis_Bauart)

        ' Button_OK is labelled from the Beschriftung_Speichern entry rather than an OK caption,
        ' so changing that entry changes this button's text.
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

End Class
