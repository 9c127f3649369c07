#Region "Imports"
Imports System.Math
Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic.Compatibility.VB6
#End Region

Partial Public Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This field starts at 0 when the form is created.
    ''' </summary>
    Dim Sofortbeenden As Single = 0

    ''' <summary>
    ''' Builds the detail dialog for the room numbered Nummer_Raum. InitializeComponent has to run
    ''' first because every styling call, list fill and caption below refers to controls it creates.
    ''' </summary>
    Public Sub New(ByVal Nummer_Raum As Single)
        InitializeComponent()

        'Forumar global einfärben
        Modul_Version.FormHintergrundFarbe(Modul_Variablen.VB_Version.Optik, Me)

        'Tab-Style global einsetzen
        Modul_Version.TabStyle(Modul_Variablen.VB_Version.Optik, UltraTabControl)
        ' Both tab controls get the style for the chosen look, the main tabs and the nested window
        ' tabs.
        Modul_Version.TabStyle(Modul_Variablen.VB_Version.Optik, UltraTabControlFenster)

        'Frame-Style global einsetzen
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Flaechen)
        ' Each frame is styled on its own, so a frame added to the form needs its own
        ' GroupBoxStyle call here.
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Bauteile)
        ' Every GroupBoxStyle call passes the same Optik value from Modul_Variablen.VB_Version, so
        ' all nine frames get one look. The evaluation frame is styled here, before its caption is
        ' set further down.
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Auswertung)
        ' The general window frame is styled on its own, apart from the five numbered window
        ' frames that follow, but it gets the same Optik value.
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Fenster_Allgemeines)
        ' Each of the numbered frames Frame_Fenster_1 to Frame_Fenster_5 gets exactly one call.
        ' Dropping one of these lines would leave that frame with whatever look
        ' InitializeComponent gave it.
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Fenster_1)
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Fenster_2)
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Fenster_3)
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Fenster_4)
        Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Fenster_5)

        ' Element-Nummer speichern
        VB_Nummer_Raum = Nummer_Raum

        '--------------------
        ' Dropdowns
        '--------------------
        'SWS_Fenster_Ausrichtung
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        ' SetItemData attaches a value to the entry at the given list position, so it must follow
        ' the Add that created that entry and use the same position. The orientation values run
        ' from -7 to 0, which is the position minus 7 (e.g. position 2, south, gets -5). Code that
        ' reads the value back depends on these exact pairs, so reordering entries or changing the
        ' numbers changes what a saved choice means.
        SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 0, -7)
        ' West is the second entry added, so it sits at position 1 and gets 1 - 7 = -6. The order
        ' is north, west, south, east and then the diagonals, which is not a clockwise round.
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 2, -5)
        ' East lands at position 3 with 3 - 7 = -4. That closes the four cardinal directions,
        ' which hold the values -7 to -4.
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 3, -4)
        ' The diagonals start at position 4 and hold -3 to 0. In these lists a value of -3 or more
        ' always names a diagonal, and -4 or less a cardinal direction.
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 4, -3)
        ' South-west follows north-west, so the diagonals run north-west, south-west, north-east,
        ' south-east, with the values -3, -2, -1, 0.
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 6, -1)
        ' South-east is added last and is the only orientation whose value is 0, so in this list 0
        ' stands for a real direction.
        Auswahl_Fenster_0_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        ' After this pair window 0's orientation list holds eight entries, at positions 0 to 7.
        SetItemData(Auswahl_Fenster_0_Himmelsrichtung, 7, 0)

        ' Windows 1 to 4 get the same eight orientation entries, in the same order and with the
        ' same values as window 0. All five lists must stay identical so that one stored value
        ' means the same direction for every window.
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 0, -7)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 2, -5)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 3, -4)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 4, -3)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 6, -1)
        Auswahl_Fenster_1_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Fenster_1_Himmelsrichtung, 7, 0)

        ' Window 2's list is built from the same sixteen calls, eight Add and eight SetItemData,
        ' in alternation. Each SetItemData therefore targets the entry that was just added.
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 0, -7)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 2, -5)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 3, -4)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 4, -3)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 6, -1)
        Auswahl_Fenster_2_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Fenster_2_Himmelsrichtung, 7, 0)

        ' Window 3 repeats the pattern. Position n again carries n - 7, so position 5, south-west,
        ' holds -2 here as well.
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 0, -7)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 2, -5)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 3, -4)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 4, -3)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 6, -1)
        Auswahl_Fenster_3_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Fenster_3_Himmelsrichtung, 7, 0)

        ' Window 4's list is the last of the five orientation lists to be filled. It uses the same
        ' captions and the same numbers.
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord))
        SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 0, -7)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_West))
        SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 1, -6)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued))
        SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 2, -5)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Ost))
        SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 3, -4)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_West))
        SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 4, -3)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_West))
        SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 5, -2)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Nord_Ost))
        SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 6, -1)
        Auswahl_Fenster_4_Himmelsrichtung.Items.Add(MySprache(My.Settings.HR_Sued_Ost))
        SetItemData(Auswahl_Fenster_4_Himmelsrichtung, 7, 0)

        'SWS_Fenster_Verglasungsart
        Auswahl_Fenster_0_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_7))
        ' The glazing entries use captions 7, 8 and 9 but carry the values 0, 1 and 2, so the
        ' caption number is not the stored value.
        SetItemData(Auswahl_Fenster_0_Verglasung, 0, 0)
        ' Caption 8 goes to position 1 with value 1. Each value is the caption number minus 7 (8 -
        ' 7 = 1), the same offset as caption 7 at position 0.
        Auswahl_Fenster_0_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_8))
        SetItemData(Auswahl_Fenster_0_Verglasung, 1, 1)
        Auswahl_Fenster_0_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_9))
        ' This pair ends the list with three entries. For each of them, position, value and
        ' caption number minus 7 agree (9 - 7 = 2).
        SetItemData(Auswahl_Fenster_0_Verglasung, 2, 2)

        ' This repeats the glazing list of window 0 with the same position-to-value pairs. The
        ' same applies to the lists for windows 2 to 4.
        Auswahl_Fenster_1_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_7))
        SetItemData(Auswahl_Fenster_1_Verglasung, 0, 0)
        Auswahl_Fenster_1_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_8))
        SetItemData(Auswahl_Fenster_1_Verglasung, 1, 1)
        Auswahl_Fenster_1_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_9))
        SetItemData(Auswahl_Fenster_1_Verglasung, 2, 2)

        Auswahl_Fenster_2_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_7))
        SetItemData(Auswahl_Fenster_2_Verglasung, 0, 0)
        Auswahl_Fenster_2_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_8))
        SetItemData(Auswahl_Fenster_2_Verglasung, 1, 1)
        Auswahl_Fenster_2_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_9))
        SetItemData(Auswahl_Fenster_2_Verglasung, 2, 2)

        Auswahl_Fenster_3_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_7))
        SetItemData(Auswahl_Fenster_3_Verglasung, 0, 0)
        Auswahl_Fenster_3_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_8))
        SetItemData(Auswahl_Fenster_3_Verglasung, 1, 1)
        Auswahl_Fenster_3_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_9))
        SetItemData(Auswahl_Fenster_3_Verglasung, 2, 2)

        Auswahl_Fenster_4_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_7))
        SetItemData(Auswahl_Fenster_4_Verglasung, 0, 0)
        Auswahl_Fenster_4_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_8))
        SetItemData(Auswahl_Fenster_4_Verglasung, 1, 1)
        Auswahl_Fenster_4_Verglasung.Items.Add(MySprache(My.Settings.Beschriftung_Verglasung_9))
        ' After this pair all five glazing lists hold three entries with the values 0 to 2, and
        ' none of them has a selection.
        SetItemData(Auswahl_Fenster_4_Verglasung, 2, 2)

        'Sonnenschutz
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        ' In the sun-shading lists the caption key number equals the stored value on every entry
        ' (SWS_0 gives 0, SWS_12 gives 12). In the glazing lists the two differ by 7.
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 0, 0)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 1, 1)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 2, 2)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        ' Position 3 with value 3 is the last sun-shading entry where position and value are the
        ' same number.
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 3, 3)
        ' The SWS_12 caption is the fifth entry added, so it lands at position 4. Its SetItemData
        ' call therefore takes 4 as the index and 12 as the value.
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_12))
        ' The sun-shading values skip 4 to 11. From position 4 onward the position no longer
        ' equals the value (position 4 holds 12, position 9 holds 17), so a lookup must go by the
        ' attached value, not the list position.
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 4, 12)
        ' From position 4 on, each value is the position plus 8. For example, position 5 carries 5
        ' + 8 = 13.
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_13))
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 5, 13)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_14))
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 6, 14)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_15))
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 7, 15)
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_16))
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 8, 16)
        ' The last caption goes to position 9 and gets 9 + 8 = 17, so each sun-shading list ends
        ' with ten entries.
        Auswahl_Fenster_0_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_17))
        ' Value 17 is the highest sun-shading value, and this list can produce no value from 4 to
        ' 11.
        SetItemData(Auswahl_Fenster_0_Sonnenschutz, 9, 17)
        ' Each sun-shading list starts on its first entry, value 0. The orientation and glazing
        ' lists get no preselection here.
        Auswahl_Fenster_0_Sonnenschutz.SelectedIndex = 0

        ' This is a copy of the window 0 sun-shading list, including the gap between 3 and 12 and
        ' the preselection of position 0.
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 0, 0)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 1, 1)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 2, 2)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 3, 3)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_12))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 4, 12)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_13))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 5, 13)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_14))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 6, 14)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_15))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 7, 15)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_16))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 8, 16)
        Auswahl_Fenster_1_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_17))
        SetItemData(Auswahl_Fenster_1_Sonnenschutz, 9, 17)
        ' Setting SelectedIndex to 0 needs an entry at position 0 to exist. That is why it comes
        ' after the ten Add calls and not before them.
        Auswahl_Fenster_1_Sonnenschutz.SelectedIndex = 0

        ' Window 2's sun-shading list repeats the ten Add and SetItemData pairs. The second
        ' argument of SetItemData is the position and the third the value, so position 4 receives
        ' 12 here too.
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 0, 0)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 1, 1)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 2, 2)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 3, 3)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_12))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 4, 12)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_13))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 5, 13)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_14))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 6, 14)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_15))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 7, 15)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_16))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 8, 16)
        Auswahl_Fenster_2_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_17))
        SetItemData(Auswahl_Fenster_2_Sonnenschutz, 9, 17)
        Auswahl_Fenster_2_Sonnenschutz.SelectedIndex = 0

        ' Window 3 gets the same ten entries, with values 0 to 3 and 12 to 17, and the same
        ' preselection afterwards.
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 0, 0)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 1, 1)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 2, 2)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 3, 3)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_12))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 4, 12)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_13))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 5, 13)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_14))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 6, 14)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_15))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 7, 15)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_16))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 8, 16)
        Auswahl_Fenster_3_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_17))
        SetItemData(Auswahl_Fenster_3_Sonnenschutz, 9, 17)
        Auswahl_Fenster_3_Sonnenschutz.SelectedIndex = 0

        ' Window 4's sun-shading list is the last of the five and matches the others entry for
        ' entry.
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_0))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 0, 0)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_1))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 1, 1)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_2))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 2, 2)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_3))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 3, 3)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_12))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 4, 12)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_13))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 5, 13)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_14))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 6, 14)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_15))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 7, 15)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_16))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 8, 16)
        Auswahl_Fenster_4_Sonnenschutz.Items.Add(MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_SWS_17))
        SetItemData(Auswahl_Fenster_4_Sonnenschutz, 9, 17)
        ' This is the fifth and last preselection. A window whose sun-shading list is never
        ' changed keeps position 0 with value 0.
        Auswahl_Fenster_4_Sonnenschutz.SelectedIndex = 0

        'Fall 1
        Auswahl_Nachtlueftung.Items.Add(MySprache(My.Settings.Beschriftung_Nachlueftung_0))
        ' Night ventilation has three entries, and each value equals its position, 0 to 2.
        SetItemData(Auswahl_Nachtlueftung, 0, 0)
        ' The second night-ventilation entry comes from caption key _1 and gets position 1 and
        ' value 1.
        Auswahl_Nachtlueftung.Items.Add(MySprache(My.Settings.Beschriftung_Nachlueftung_1))
        SetItemData(Auswahl_Nachtlueftung, 1, 1)
        ' The third entry closes the list. Unlike the sun-shading lists, no night-ventilation
        ' entry is preselected here.
        Auswahl_Nachtlueftung.Items.Add(MySprache(My.Settings.Beschriftung_Nachlueftung_2))
        SetItemData(Auswahl_Nachtlueftung, 2, 2)

        'Bauart_Berechnung
        Auswahl_Bauart_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Nachweis_Bauart_Berechnung_0))
        ' The calculation-method list holds a single entry with value 0.
        SetItemData(Auswahl_Bauart_Berechnung, 0, 0)

        ' Auswahl_Bauart is filled after the one-entry calculation-method list and, like it, gets
        ' no preselection in this constructor.
        Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Nachweis_Bauart_0))
        ' The construction-type values equal their positions, 0 to 2.
        SetItemData(Auswahl_Bauart, 0, 0)
        Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Nachweis_Bauart_1))
        SetItemData(Auswahl_Bauart, 1, 1)
        ' The third construction type takes caption key _2, which gives position 2 and value 2.
        Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Nachweis_Bauart_2))
        SetItemData(Auswahl_Bauart, 2, 2)

        '--------------------------------------------------
        'Allgemeine Eingabefelder werden beschriftet
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        ' The check box caption comes from the same key as in other detail dialogs.
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        ' UltraTabControl needs at least four tabs and UltraTabControlFenster at least five,
        ' because the captions are set by fixed tab index.
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Flaeche)
        ' Beschriftung_Fenster is looked up here for the main window tab and again for each window
        ' tab and window frame below. A text change under that key therefore reaches eleven
        ' captions.
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Fenster)
        ' The component tab and Frame_Bauteile share Beschriftung_Bauteile, so both always show
        ' the same text.
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Bauteile)
        ' The evaluation tab and Frame_Auswertung likewise share Beschriftung_Auswertung.
        UltraTabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Auswertung)
        ' The window tabs are counted from 1 to 5, while the window controls are numbered 0 to 4.
        ' Auswahl_Fenster_0 pairs with the caption ending in " 1". The number is appended after
        ' the caption text is looked up, so it is the same in every language.
        UltraTabControlFenster.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Fenster) & " 1"
        ' The second window tab gets the looked-up text followed by a space and 2. With a lookup
        ' result of "Window", the tab reads "Window 2".
        UltraTabControlFenster.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Fenster) & " 2"
        UltraTabControlFenster.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Fenster) & " 3"
        UltraTabControlFenster.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Fenster) & " 4"
        ' Tab index 4 is the fifth window tab. It belongs to the controls numbered 4, such as
        ' Auswahl_Fenster_4_Sonnenschutz.
        UltraTabControlFenster.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Fenster) & " 5"
        ' Beschriftung_Flaeche serves the area tab, this frame and the area label of every window.
        ' A window's area field is therefore captioned the same as the room's area frame.
        Frame_Flaechen.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Frame_Bauteile.Text = MySprache(My.Settings.Beschriftung_Bauteile)
        Frame_Auswertung.Text = MySprache(My.Settings.Beschriftung_Auswertung)
        ' The general window frame uses an SWS-specific key. The numbered window frames reuse the
        ' plain window caption with a number added.
        Frame_Fenster_Allgemeines.Text = MySprache(My.Settings.Beschriftung_SWS_Tab_Fenster_Allgemeines)
        ' The frame captions follow the same count from 1 to 5 as the window tabs.
        Frame_Fenster_1.Text = MySprache(My.Settings.Beschriftung_Fenster) & " 1"
        ' Frame_Fenster_2 and window tab index 1 are built from the same expression, so each
        ' numbered frame matches one window tab caption.
        Frame_Fenster_2.Text = MySprache(My.Settings.Beschriftung_Fenster) & " 2"
        Frame_Fenster_3.Text = MySprache(My.Settings.Beschriftung_Fenster) & " 3"
        Frame_Fenster_4.Text = MySprache(My.Settings.Beschriftung_Fenster) & " 4"
        Frame_Fenster_5.Text = MySprache(My.Settings.Beschriftung_Fenster) & " 5"
        ' Label_Grundflaeche uses an SWS-specific key rather than the Beschriftung_Flaeche key
        ' used by the area frame.
        Label_Grundflaeche.Text = MySprache(My.Settings.Beschriftung_SWS_Grundflaeche)

        'Beschriftung der optionalen Eingabefelder
        Check_Fenster_0_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        ' Every window block uses the same caption keys, so the five windows show identical field
        ' labels.
        Label_Fenster_0_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        ' The window name label uses Beschriftung_Bezeichnung, the same key as the room's
        ' Label_Bezeichnung, so both name fields carry the same caption.
        Label_Fenster_0_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        ' The g-value caption comes from Beschriftung_GWert, a key that only these window blocks
        ' use in this constructor.
        Label_Fenster_0_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_0_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_0_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        ' The sun-shading label and the active and user-independent check boxes use SWS-specific
        ' keys. The other window labels use general keys.
        Label_Fenster_0_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)
        ' Each block ends with the user-independent check box, which makes eight captions per
        ' window: two check boxes and six labels.
        Check_Fenster_0_Nutzerunabhaengig.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Nutzerunabhaengig)

        ' This repeats the window 0 captions for the next window block. The blocks for windows 2
        ' to 4 follow the same pattern.
        Check_Fenster_1_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        Label_Fenster_1_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Fenster_1_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Fenster_1_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_1_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_1_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Fenster_1_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)
        Check_Fenster_1_Nutzerunabhaengig.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Nutzerunabhaengig)

        Check_Fenster_2_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        Label_Fenster_2_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Fenster_2_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Fenster_2_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_2_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_2_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Fenster_2_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)
        Check_Fenster_2_Nutzerunabhaengig.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Nutzerunabhaengig)

        Check_Fenster_3_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        Label_Fenster_3_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Fenster_3_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Fenster_3_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_3_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_3_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Fenster_3_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)
        Check_Fenster_3_Nutzerunabhaengig.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Nutzerunabhaengig)

        ' The window 4 block is the last of the five, and its eight captions match those of window
        ' 0 key for key.
        Check_Fenster_4_Aktiv.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Aktiv)
        Label_Fenster_4_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Fenster_4_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Label_Fenster_4_g_Wert.Text = MySprache(My.Settings.Beschriftung_GWert)
        Label_Fenster_4_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Fenster_4_Himmelsrichtung.Text = MySprache(My.Settings.Beschriftung_Himmelsrichtung)
        Label_Fenster_4_Sonnenschutz.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Sonnenschutz)
        Check_Fenster_4_Nutzerunabhaengig.Text = MySprache(My.Settings.Beschriftung_SWS_Fenster_Nutzerunabhaengig)

        ' The two construction captions are set apart from the window blocks because they belong
        ' to lists shared by the whole room.
        Label_Bauart_Berechnung.Text = MySprache(My.Settings.Beschriftung_Nachweis_Bauart_Berechnung)
        ' Label_Bauart takes its caption from a Nachweis key, as the calculation-method label
        ' above does.
        Label_Bauart.Text = MySprache(My.Settings.Beschriftung_Nachweis_Bauart)

        '--------------------------------------------------
        'Unterer Button wird beschriftet
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        ' The OK button carries the "save" caption.
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
    End Sub

End Class
