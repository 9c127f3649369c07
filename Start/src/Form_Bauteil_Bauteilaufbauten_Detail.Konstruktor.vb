Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nummer_Bauteil is a Single but indexes VB_Bauteilaufbauten, so VB rounds a fractional value
    ''' to the nearest even integer, e.g. 2.5 gives entry 2 and 3.5 gives entry 4.
    ''' </summary>
    Public Sub New(ByVal Nummer_Bauteil As Single)
        ' The base Form constructor runs first, so the form exists before InitializeComponent adds
        ' the designer's controls to it.
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Styling runs after InitializeComponent, because the tab controls and the group box exist
        ' only from that call on.
        Call Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        ' All four styling calls receive the same VB_Version.Optik value, so the form background,
        ' both tab controls and the frame share one look.
        Call Modul_Version.TabStyle(VB_Version.Optik, Me.TabSchichtbereiche)
        Call Modul_Version.TabStyle(VB_Version.Optik, Me.TabMaterialdatenbank)
        Call Modul_Version.GroupBoxStyle(VB_Version.Optik, Me.Frame_Materialdatenbank)


        ' VB upper bounds are inclusive, so Prozent has 5 slots and Schichtaufbau is 5 by 16.
        ReDim Bauteilaufbau.Prozent(4)
        ReDim Bauteilaufbau.Schichtaufbau(4, 15)

        ' Sized by VB_Anzahl_Zuweisungen, so the valid indices are 0 to VB_Anzahl_Zuweisungen
        ' inclusive.
        ReDim Bauteilaufbau.Zuweisung(VB_Anzahl_Zuweisungen)

        'Bauteilaufbauten
        ReDim VB_BT_BEZEICHNUNG(20, 300)
        ' Each of these tables spans indices 0 to 20 by 0 to 300, which is 21 by 301 cells. ReDim
        ' without Preserve drops any earlier contents, so the tables start empty until
        ' Material_Datein_lesen fills them.
        ReDim VB_BT_DICHTE(20, 300)
        ReDim VB_BT_CWIRK(20, 300)
        ReDim VB_BT_Lambda(20, 300)
        ReDim VB_BT_Schraffur(20, 300)
        ReDim VB_BT_MueMin(20, 300)
        ReDim VB_BT_MueMax(20, 300)
        'Herstellerdatenbank für Bauteile
        ReDim VB_BT_Hersteller_Anzahl(20)
        ' VB_BT_Hersteller_Anzahl, sized 0 to 20 just above, has one slot for each first index of
        ' these two-dimensional tables.
        ReDim VB_BT_Hersteller_BEZEICHNUNG(20, 300)
        ReDim VB_BT_Hersteller_DICHTE(20, 300)
        ReDim VB_BT_Hersteller_CWIRK(20, 300)
        ReDim VB_BT_Hersteller_Lambda(20, 300)
        ReDim VB_BT_Hersteller_Schraffur(20, 300)
        ReDim VB_BT_Hersteller_MueMin(20, 300)
        ReDim VB_BT_Hersteller_MueMax(20, 300)
        ' Thickness, picture and flyer tables exist only for the manufacturer database. The first
        ' table set above has no counterpart for them.
        ReDim VB_BT_Hersteller_Dicke(20, 300)
        ReDim VB_BT_Hersteller_Bild(20, 300)
        ReDim VB_BT_Hersteller_Flyer(20, 300)

        ' This must be set before the type check and the dialog below, which both use the stored
        ' number rather than the parameter.
        VB_Nummer_Bauteil = Nummer_Bauteil

        ' A Typ of 0 is the same value Button_OK_Click rejects, so an entry without a type opens
        ' the type dialog before the detail form is built further.
        If VB_Bauteilaufbauten(VB_Nummer_Bauteil).Typ = 0 Then
            ' The dialog receives the same number, so it refers to the same entry of
            ' VB_Bauteilaufbauten that this form edits.
            Dim Form_Bauteil_Bauteilaufbauten_Typ As New Form_Bauteil_Bauteilaufbauten_Typ(Me.VB_Nummer_Bauteil)
            ' ShowDialog is modal, so the constructor waits here until the type dialog is closed.
            Form_Bauteil_Bauteilaufbauten_Typ.ShowDialog()
            ' A form shown with ShowDialog is only hidden when it closes, so it is disposed
            ' explicitly here.
            Form_Bauteil_Bauteilaufbauten_Typ.Dispose()
        End If

        ' The entry is read after the dialog has closed, so it holds whatever the entry contains
        ' at that point. After this assignment, Bauteilaufbau's Prozent, Schichtaufbau and
        ' Zuweisung are those of the stored entry, not the arrays sized above. Only
        ' Button_OK_Click assigns Bauteilaufbau back to VB_Bauteilaufbauten(VB_Nummer_Bauteil).
        ' Button_Abbrechen_Click closes without assigning it.
        Bauteilaufbau = VB_Bauteilaufbauten(VB_Nummer_Bauteil)
        ' Region 0 is the first layer region, shown on tab 0 of TabSchichtbereiche.
        Aktueller_Schichtbereich = 0

        'Beschriftung
        Me.Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        ' Every caption is produced by MySprache from a key in My.Settings. This is the
        ' Modul_Sprache function that Button_OK_Click also uses for its messages.
        Me.CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        Me.Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        ' Tabs 0 to 3 are the four layer regions. Tab 4 holds the base settings and tab 5 the
        ' assignment, so the tab order must match these indices.
        Me.TabSchichtbereiche.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Tab_Schichtbereich_1)
        Me.TabSchichtbereiche.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Tab_Schichtbereich_2)
        Me.TabSchichtbereiche.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Tab_Schichtbereich_3)
        Me.TabSchichtbereiche.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Tab_Schichtbereich_4)
        ' Button_OK_Click jumps to the tab at index 4 when Typ is 0, so this tab must keep that
        ' index for the jump to land on Auswahl_Typ.
        Me.TabSchichtbereiche.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Tab_Grundeinstellung)
        Me.TabSchichtbereiche.Tabs(5).Text = MySprache(My.Settings.Beschriftung_Zuweisung)

        Me.TabMaterialdatenbank.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Tab_DIN)
        Me.TabMaterialdatenbank.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Herstellerdatenbank_Material)

        ' The four button blocks differ only in the digit after Button_, which numbers the layer
        ' region from 1. Each block gets the same six captions in the same order.
        Me.Label_Anteil_1.Text = MySprache(My.Settings.Beschriftung_Anteil)
        Me.Button_1_1.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_einfuegen)
        Me.Button_1_2.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_editieren)
        Me.Button_1_3.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_loeschen)
        Me.Button_1_4.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_laden)
        Me.Button_1_5.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_speichern)
        Me.Button_1_6.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_loeschen)

        Me.Label_Anteil_2.Text = MySprache(My.Settings.Beschriftung_Anteil)
        Me.Button_2_1.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_einfuegen)
        Me.Button_2_2.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_editieren)
        Me.Button_2_3.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_loeschen)
        Me.Button_2_4.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_laden)
        Me.Button_2_5.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_speichern)
        Me.Button_2_6.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_loeschen)

        Me.Label_Anteil_3.Text = MySprache(My.Settings.Beschriftung_Anteil)
        Me.Button_3_1.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_einfuegen)
        Me.Button_3_2.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_editieren)
        Me.Button_3_3.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_loeschen)
        Me.Button_3_4.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_laden)
        Me.Button_3_5.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_speichern)
        Me.Button_3_6.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_loeschen)
        Me.Label_Anteil_4.Text = MySprache(My.Settings.Beschriftung_Anteil)
        Me.Button_4_1.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_einfuegen)
        Me.Button_4_2.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_editieren)
        Me.Button_4_3.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_loeschen)
        Me.Button_4_4.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_laden)
        Me.Button_4_5.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_speichern)
        Me.Button_4_6.Text = MySprache(My.Settings.Beschriftung_Tabelle_Bereich_loeschen)

        ' The suffixes 1 to 4 count the layer regions from one, while the region index and the tab
        ' index count from zero.
        Me.Kopie_Schicht_1.Text = MySprache(My.Settings.Beschriftung_Kopie_Schicht) & " 1"
        Me.Kopie_Schicht_2.Text = MySprache(My.Settings.Beschriftung_Kopie_Schicht) & " 2"
        Me.Kopie_Schicht_3.Text = MySprache(My.Settings.Beschriftung_Kopie_Schicht) & " 3"
        Me.Kopie_Schicht_4.Text = MySprache(My.Settings.Beschriftung_Kopie_Schicht) & " 4"

        ' The labels in the edit box use the thickness caption without a unit. The selection
        ' panels below append " [m]" to it.
        Me.Box_Schicht_editieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schicht_editieren)
        Me.Label_Schicht_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Material)
        Me.Label_Schicht_Dichte.Text = MySprache(My.Settings.Beschriftung_Tabelle_Dichte)
        Me.Label_Schicht_Lambda.Text = MySprache(My.Settings.Beschriftung_Lambda)
        Me.Label_Schicht_C.Text = MySprache(My.Settings.Beschriftung_Tabelle_C)
        Me.Label_Schicht_Dicke.Text = MySprache(My.Settings.Beschriftung_Dicke)
        Me.Label_Schicht_Diffussionswiderstand.Text = MySprache(My.Settings.Beschriftung_Tabelle_Diffussionswiderstand)
        Me.Label_Schicht_Schraffur.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schraffur)


        Me.Label_Schichtauswahl_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Material)
        Me.Label_Schichtauswahl_Dichte.Text = MySprache(My.Settings.Beschriftung_Tabelle_Dichte)
        Me.Label_Schichtauswahl_Lambda.Text = MySprache(My.Settings.Beschriftung_Lambda)
        Me.Label_Schichtauswahl_C.Text = MySprache(My.Settings.Beschriftung_Tabelle_C)
        ' The unit " [m]" is appended as a literal and is not passed through MySprache, so it
        ' reads the same in every language.
        Me.Label_Schichtauswahl_Dicke.Text = MySprache(My.Settings.Beschriftung_Dicke) & " [m]"
        Me.Label_Schichtauswahl_Diffussionswiderstand.Text = MySprache(My.Settings.Beschriftung_Tabelle_Diffussionswiderstand)

        Me.Label_Luftschichtauswahl_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Material)
        Me.Label_Luftschichtauswahl_Typ.Text = MySprache(My.Settings.Beschriftung_Tabelle_Typ)
        Me.Label_Luftschichtauswahl_Dicke.Text = MySprache(My.Settings.Beschriftung_Dicke) & " [m]"
        Me.Label_Luftschichtauswahl_Waermestrom.Text = MySprache(My.Settings.Beschriftung_Tabelle_Waermestrom)

        ' There are two separate insert panels, one for solid layers and one for air layers, and
        ' each has its own insert and cancel button.
        Me.Button_Schicht_einfuegen.Text = MySprache(My.Settings.Beschriftung_Werte_einfuegen)
        Me.Button_Schicht_einfuegen_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)

        Me.Button_Luftschicht_einfuegen.Text = MySprache(My.Settings.Beschriftung_Werte_einfuegen)
        Me.Button_Luftschicht_einfuegen_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)

        ' This OK button belongs to the layer edit box and uses the OK caption. The form's main
        ' Button_OK below uses the save caption instead.
        Me.Button_Schicht_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Me.Button_Schicht_OK.Text = MySprache(My.Settings.Beschriftung_OK)

        Me.Frame_Materialdatenbank.Text = MySprache(My.Settings.Beschriftung_Materialdatenbank)

        ' The two line breaks after the first message leave an empty line between it and the
        ' following four messages.
        Me.Label_Hinweis.Text = MySprache(My.Settings.Meldung_Bauteileingabe_1) & vbCr & vbCr & MySprache(My.Settings.Meldung_Bauteileingabe_2) & vbCr & MySprache(My.Settings.Meldung_Bauteileingabe_3) & vbCr & MySprache(My.Settings.Meldung_Bauteileingabe_4) & vbCr & MySprache(My.Settings.Meldung_Bauteileingabe_5)

        Me.Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        ' Button_OK is captioned as save because its handler writes Bauteilaufbau back into
        ' VB_Bauteilaufbauten. Button_Abbrechen only closes the form.
        Me.Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        Me.Label_Typ.Text = MySprache(My.Settings.Beschriftung_Typ)
        Me.Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert)
        Me.Label_ohne_Glaserdiagram.Text = MySprache(My.Settings.Beschriftung_ohne_Grafik)

        ' For component types the ItemData equals the list index, 0 to 13. Item 2 uses its own
        ' caption but still carries code 2.
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_0))
        ' SetItemData addresses an item by its list index, so each call must follow the Add that
        ' creates that index.
        VB6.SetItemData(Me.Auswahl_Typ, 0, 0)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_1))
        VB6.SetItemData(Me.Auswahl_Typ, 1, 1)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Abseitenwand))
        VB6.SetItemData(Me.Auswahl_Typ, 2, 2)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_3))
        VB6.SetItemData(Me.Auswahl_Typ, 3, 3)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_4))
        VB6.SetItemData(Me.Auswahl_Typ, 4, 4)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_5))
        VB6.SetItemData(Me.Auswahl_Typ, 5, 5)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_6))
        VB6.SetItemData(Me.Auswahl_Typ, 6, 6)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_7))
        VB6.SetItemData(Me.Auswahl_Typ, 7, 7)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_8))
        VB6.SetItemData(Me.Auswahl_Typ, 8, 8)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_9))
        VB6.SetItemData(Me.Auswahl_Typ, 9, 9)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_10))
        VB6.SetItemData(Me.Auswahl_Typ, 10, 10)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_11))
        VB6.SetItemData(Me.Auswahl_Typ, 11, 11)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_12))
        VB6.SetItemData(Me.Auswahl_Typ, 12, 12)
        Me.Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_13))
        ' Form_Load selects the item whose ItemData equals the stored Typ, and Felder_Auslesen
        ' stores the selected item's ItemData back into Typ. A stored Typ outside 0 to 13
        ' therefore matches none of these items.
        VB6.SetItemData(Me.Auswahl_Typ, 13, 13)

        ' Two entries, with codes 0 and 1 matching their positions.
        Me.Auswahl_Norm_4108_3.Items.Add(MySprache(My.Settings.Beschriftung_Norm_4108_3_0))
        ' Form_Load matches DIN_Norm_4108_3 against these two codes, and Felder_Auslesen reads the
        ' chosen code back the same way.
        VB6.SetItemData(Me.Auswahl_Norm_4108_3, 0, 0)
        Me.Auswahl_Norm_4108_3.Items.Add(MySprache(My.Settings.Beschriftung_Norm_4108_3_1))
        VB6.SetItemData(Me.Auswahl_Norm_4108_3, 1, 1)

        ' The list index and the hatching code differ from item 2 on, e.g. index 2 holds code 10
        ' and index 22 holds code 90. The code must be read through ItemData, never taken from
        ' SelectedIndex.
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_0))
        ' There are 23 entries in all. The codes run 0, 1, then 10 to 18, then 20 to 23, then 30,
        ' 40, 50, 60, 70, 71, 80 and 90. For example, index 20 holds code 71 and index 15 holds
        ' code 30.
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 0, 0)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_1))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 1, 1)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_10))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 2, 10)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_11))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 3, 11)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_12))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 4, 12)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_13))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 5, 13)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_14))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 6, 14)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_15))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 7, 15)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_16))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 8, 16)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_17))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 9, 17)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_18))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 10, 18)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_20))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 11, 20)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_21))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 12, 21)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_22))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 13, 22)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_23))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 14, 23)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_30))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 15, 30)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_40))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 16, 40)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_50))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 17, 50)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_60))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 18, 60)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_70))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 19, 70)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_71))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 20, 71)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_80))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 21, 80)
        Me.Combo_Schicht_Schraffur.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Schraffur_90))
        VB6.SetItemData(Me.Combo_Schicht_Schraffur, 22, 90)

        ' There are two air-layer types, coded 0 and 1.
        Me.Auswahl_Luftschicht_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Auswahl_Luftschicht_Typ_0))
        VB6.SetItemData(Me.Auswahl_Luftschicht_Typ, 0, 0)
        Me.Auswahl_Luftschicht_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Auswahl_Luftschicht_Typ_1))
        VB6.SetItemData(Me.Auswahl_Luftschicht_Typ, 1, 1)
        ' The selection is set only after the items are added, because a SelectedIndex beyond the
        ' item count throws. Index 0 is the default air-layer type.
        Me.Auswahl_Luftschicht_Typ.SelectedIndex = 0


        ' The three air-flow options carry codes 0 to 2, matching their positions.
        Me.Auswahl_Luftschicht_Luftstrom.Items.Add(MySprache(My.Settings.Beschriftung_Auswahl_Luftschicht_Luftstrom_0))
        ' Form_Load and Felder_Auslesen in this document do not read this combo box, so its
        ' ItemData is used only where the air-layer panel is handled.
        VB6.SetItemData(Me.Auswahl_Luftschicht_Luftstrom, 0, 0)
        Me.Auswahl_Luftschicht_Luftstrom.Items.Add(MySprache(My.Settings.Beschriftung_Auswahl_Luftschicht_Luftstrom_1))
        VB6.SetItemData(Me.Auswahl_Luftschicht_Luftstrom, 1, 1)
        Me.Auswahl_Luftschicht_Luftstrom.Items.Add(MySprache(My.Settings.Beschriftung_Auswahl_Luftschicht_Luftstrom_2))
        VB6.SetItemData(Me.Auswahl_Luftschicht_Luftstrom, 2, 2)
        ' This gives a defined default of code 0, so the air-flow choice is never empty when the
        ' panel first opens.
        Me.Auswahl_Luftschicht_Luftstrom.SelectedIndex = 0

        ' This must stay last, because the tables it fills are only sized by the ReDim calls
        ' above.
        Call Material_Datein_lesen()

    End Sub

End Class
