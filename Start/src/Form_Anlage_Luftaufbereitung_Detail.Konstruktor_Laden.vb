' Sets up the detail dialog for one entry of VB_Luftaufbereitung. The constructor fills every
' selection list with display texts, each paired with a numeric code through SetItemData, and sets
' all captions through MySprache. The Load handler then copies the entry
' VB_Luftaufbereitung(VB_Nummer_Anlage) into the controls. List selections are restored by
' matching each stored code against the entries' item data, not by list position, so the lists
' built in the constructor must exist before Load runs. Only after every control holds its value
' does Load set Ladenfertig to 1 and call Aktualisieren.
Imports DLL_Structure.Class_Structure
Imports DLL_Lock.Class_Lock
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_Luftaufbereitung_Detail
    Inherits System.Windows.Forms.Form

    Dim Sofortbeenden As Single = 0
    ''' <summary>
    ''' Stays 0 through the constructor and while Load copies values into the controls, and becomes
    ''' 1 only after the last control is filled, so a value of 0 marks the form as still loading.
    ''' </summary>
    Dim Ladenfertig As Single = 0

    ''' <summary>
    ''' Everything here runs before Load, which depends on the item data codes attached below to
    ''' find the entries it selects.
    ''' </summary>
    Public Sub New(ByVal Nummer_Anlage As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)

        ' The tab control and the general group box get styling matched to VB_Version.Optik, just
        ' as the form background does on the line above.
        Modul_Version.TabStyle(VB_Version.Optik, Tab_Lueftung)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)

        ' Load uses this number as the index into VB_Luftaufbereitung, so it must name an existing
        ' entry by the time the form is shown.
        VB_Nummer_Anlage = Nummer_Anlage

        ' The codes are not consecutive: index 0 carries code 1 and index 1 carries code 3. A
        ' stored RLT_Anlagentyp of 3 therefore selects the second entry, and a stored 2 selects
        ' nothing.
        Auswahl_RLT_Anlagentyp.Items.Add(MySprache(My.Settings.Beschriftung_RLT_Anlagentyp_1))
        SetItemData(Auswahl_RLT_Anlagentyp, 0, 1)
        Auswahl_RLT_Anlagentyp.Items.Add(MySprache(My.Settings.Beschriftung_RLT_Anlagentyp_3))
        SetItemData(Auswahl_RLT_Anlagentyp, 1, 3)

        Auswahl_RLT_Deckung_Kuehlleistung.Items.Add(MySprache(My.Settings.Beschriftung_RLT_Deckung_Kuehlleistung_1))
        SetItemData(Auswahl_RLT_Deckung_Kuehlleistung, 0, 0)
        Auswahl_RLT_Deckung_Kuehlleistung.Items.Add(MySprache(My.Settings.Beschriftung_RLT_Deckung_Kuehlleistung_2))
        SetItemData(Auswahl_RLT_Deckung_Kuehlleistung, 1, 1)

        Auswahl_WRG_Typ.Items.Add(MySprache(My.Settings.Beschriftung_WRG_nur_Waerme))
        SetItemData(Auswahl_WRG_Typ, 0, 1)
        Auswahl_WRG_Typ.Items.Add(MySprache(My.Settings.Beschriftung_WRG_Waerme_Feuchte))
        SetItemData(Auswahl_WRG_Typ, 1, 2)

        ' Each entry's code equals its displayed percentage, so a stored WRG_Groesse of 60 selects
        ' "60 %" at index 1.
        Auswahl_WRG_Groesse.Items.Add("45 %")
        SetItemData(Auswahl_WRG_Groesse, 0, 45)
        Auswahl_WRG_Groesse.Items.Add("60 %")
        SetItemData(Auswahl_WRG_Groesse, 1, 60)
        Auswahl_WRG_Groesse.Items.Add("75 %")
        SetItemData(Auswahl_WRG_Groesse, 2, 75)

        ' Only one entry exists, with code 0, so Load can select it only when the stored
        ' Auslegungstemperaturen is 0.
        Auswahl_Auslegungstemperaturen.Items.Add("70/55 °C")
        SetItemData(Auswahl_Auslegungstemperaturen, 0, 0)

        Auswahl_Befeuchter_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Verdunstungsbefeuchter_nicht_regelbar))
        SetItemData(Auswahl_Befeuchter_Typ, 0, 1)
        Auswahl_Befeuchter_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Verdunstungsbefeuchter_regelbar))
        SetItemData(Auswahl_Befeuchter_Typ, 1, 2)
        Auswahl_Befeuchter_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Dampfbefeuchter))
        SetItemData(Auswahl_Befeuchter_Typ, 2, 3)

        Dim I, J As Single
        J = 0
        For I = 0 To VB_Anzahl_Primaerenergiefaktoren
            If (VB_Konstante.Primaerenergiefaktor(I).Anzeigen = True) Then
                Auswahl_Energietraeger_h.Items.Add(VB_Konstante.Primaerenergiefaktor(I).Name)
                SetItemData(Auswahl_Energietraeger_h, J, I)
                Auswahl_Energietraeger_c.Items.Add(VB_Konstante.Primaerenergiefaktor(I).Name)
                SetItemData(Auswahl_Energietraeger_c, J, I)
                Auswahl_Energietraeger_m.Items.Add(VB_Konstante.Primaerenergiefaktor(I).Name)
                SetItemData(Auswahl_Energietraeger_m, J, I)
                J = J + 1
            End If
        Next I

        ' The first entry joins two captions with a space, while the other two entries use a
        ' single caption each.
        Auswahl_Feuchteanforderung.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_keine) & " " & _
                                             MySprache(My.Settings.Beschriftung_Feuchteanforderung))
        SetItemData(Auswahl_Feuchteanforderung, 0, 0)
        Auswahl_Feuchteanforderung.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_mit_Toleranz))
        SetItemData(Auswahl_Feuchteanforderung, 1, 1)
        Auswahl_Feuchteanforderung.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_ohne_Toleranz))
        SetItemData(Auswahl_Feuchteanforderung, 2, 2)

        ' Only one entry, with code 0, is offered, so Load selects it only when the stored
        ' Verteilung_Lage is 0.
        Auswahl_Verteilung_Lage.Items.Add(MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle))
        SetItemData(Auswahl_Verteilung_Lage, 0, 0)

        ' Each entry's code equals the number in its text, one more than its list index, so a
        ' stored Referenzanlage of 3 selects index 2.
        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) & " Nr. 1")
        SetItemData(Auswahl_Referenzanlage, 0, 1)
        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) & " Nr. 2")
        SetItemData(Auswahl_Referenzanlage, 1, 2)
        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) & " Nr. 3")
        SetItemData(Auswahl_Referenzanlage, 2, 3)
        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) & " Nr. 4")
        SetItemData(Auswahl_Referenzanlage, 3, 4)

        '--------------------------------------------------------------------------------------
        ' Beschriftung
        '--------------------------------------------------------------------------------------
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        ' Tabs are looked up by key, so these strings must match the keys the tabs carry in the
        ' designer.
        Tab_Lueftung.Tabs("Allgemeines").Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Tab_Lueftung.Tabs("Waermerueckgewinnung").Text = MySprache(My.Settings.Beschriftung_Waermerueckgewinnung)
        Tab_Lueftung.Tabs("Heizregister").Text = MySprache(My.Settings.Beschriftung_Heizregister)
        Tab_Lueftung.Tabs("Kuehlregister").Text = MySprache(My.Settings.Beschriftung_Tab_Kuehlregister)
        Tab_Lueftung.Tabs("Befeuchter").Text = MySprache(My.Settings.Beschriftung_Tab_Befeuchter)
        Tab_Lueftung.Tabs("Zuluftventilator").Text = MySprache(My.Settings.Beschriftung_Zuluftventilator)
        Tab_Lueftung.Tabs("Abluftventilator").Text = MySprache(My.Settings.Beschriftung_Tab_Abluftventilator)
        Tab_Lueftung.Tabs("Uebergabe").Text = MySprache(My.Settings.Beschriftung_Uebergabe_Verteilung)
        Tab_Lueftung.Tabs("Referenzanlage").Text = MySprache(My.Settings.Beschriftung_Referenzanlage)

        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Waermerueckgewinnung.Text = MySprache(My.Settings.Beschriftung_Waermerueckgewinnung)
        Frame_Heizregister.Text = MySprache(My.Settings.Beschriftung_Heizregister)
        Frame_Kuehlregister.Text = MySprache(My.Settings.Beschriftung_Tab_Kuehlregister)
        Frame_Befeuchter.Text = MySprache(My.Settings.Beschriftung_Tab_Befeuchter)
        Frame_Zuluftventilator.Text = MySprache(My.Settings.Beschriftung_Zuluftventilator)
        Frame_Abluftventilator.Text = MySprache(My.Settings.Beschriftung_Tab_Abluftventilator)
        Frame_Uebergabe_Verteilung.Text = MySprache(My.Settings.Beschriftung_Uebergabe_Verteilung)
        Frame_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)

        Label_RLT_Anlagentyp.Text = MySprache(My.Settings.Beschriftung_RLT_Anlagentyp)
        Label_RLT_Deckung_Kuehlleistung.Text = MySprache(My.Settings.Beschriftung_RLT_Deckung_Kuehlleistung)
        Check_Waermerueckgewinnung_vorhanden.Text = MySprache(My.Settings.Beschriftung_Waermerueckgewinnung_vorhanden)
        Label_WRG_Typ.Text = MySprache(My.Settings.Beschriftung_WRG_Typ)
        Label_Nutzungsfaktor_Waermetauscher.Text = MySprache(My.Settings.Beschriftung_Nutzungsfaktor_Waermetauscher)
        Check_Heizregister_vorhanden.Text = MySprache(My.Settings.Beschriftung_Heizregister_vorhanden)
        Label_Auslegungstemperaturen.Text = MySprache(My.Settings.Beschriftung_Auslegungstemperaturen)
        Label_Vorlauftemperatur.Text = MySprache(My.Settings.Beschriftung_Vorlauftemperatur)
        Label_Ruecklauftemperatur.Text = MySprache(My.Settings.Beschriftung_Ruecklauftemperatur)
        Check_Kuehlregister_vorhanden.Text = MySprache(My.Settings.Beschriftung_Kuehlregister_vorhanden)
        Check_Befeuchter_vorhanden.Text = MySprache(My.Settings.Beschriftung_Befeuchter_vorhanden)
        Label_Befeuchter_Typ.Text = MySprache(My.Settings.Beschriftung_Befeuchter_Typ)
        Label_Energietraeger_m.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
        Label_Feuchteanforderung.Text = MySprache(My.Settings.Beschriftung_Feuchteanforderung)
        Check_Zuluftventilator_vorhanden.Text = MySprache(My.Settings.Beschriftung_Zuluftventilator_vorhanden)
        Label_Gesamtdruckverlust_Zuluft.Text = MySprache(My.Settings.Beschriftung_Gesamtdruckverlust_Zuluft)
        Label_Gesamtwirkungsgrad_Zuluft.Text = MySprache(My.Settings.Beschriftung_Gesamtwirkungsgrad_Zuluft)
        Label_Anlagenspezifische_Zulufttemperatur.Text = MySprache(My.Settings.Beschriftung_Anlagenspezifische_Zulufttemperatur)
        Label_Leistungsaufnahme_Zuluft.Text = MySprache(My.Settings.Beschriftung_Leistungsaufnahme)
        Check_Leistungsaufnahme_Zuluft.Text = MySprache(My.Settings.Beschriftung_Leistungsaufnahme_Herstellerwert)
        Check_Abluftventilator_vorhanden.Text = MySprache(My.Settings.Beschriftung_Abluftventilator_vorhanden)
        Label_Gesamtdruckverlust_Abluft.Text = MySprache(My.Settings.Beschriftung_Gesamtdruckverlust_Abluft)
        Label_Gesamtwirkungsgrad_Abluft.Text = MySprache(My.Settings.Beschriftung_Gesamtwirkungsgrad_Abluft)
        Label_Leistungsaufnahme_Abluft.Text = MySprache(My.Settings.Beschriftung_Leistungsaufnahme)
        Check_Leistungsaufnahme_Abluft.Text = MySprache(My.Settings.Beschriftung_Leistungsaufnahme_Herstellerwert)
        Label_Nutzungsgrad_Uebergabe_Heizen.Text = MySprache(My.Settings.Beschriftung_Nutzungsgrad_Uebergabe_Heizen)
        Label_Nutzungsgrad_Uebergabe_Kuehlen.Text = MySprache(My.Settings.Beschriftung_Nutzungsgrad_Uebergabe_Kuehlen)
        Label_Verteilung_Lage.Text = MySprache(My.Settings.Beschriftung_Verteilung_Lage)
        Label_Verteilung_Oberflaeche.Text = MySprache(My.Settings.Beschriftung_Verteilung_Oberflaeche)
        Label_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)
        Label_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Beschriftung_Anlagenbeschreibung)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        ' The OK button is captioned with the save text.
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    ''' <summary>
    ''' Fires when the form is first shown, after the constructor has built every list, and copies
    ''' the stored values into the controls.
    ''' </summary>
    Private Sub Form_Anlage_Luftaufbereitung_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim I As Single

        ' Every field read inside this block comes from the entry chosen by the number passed to
        ' the constructor.
        With VB_Luftaufbereitung(VB_Nummer_Anlage)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv

            ' Each selection loop checks every entry and sets SelectedIndex whenever the code
            ' matches, so the last matching entry wins. When no code matches, SelectedIndex keeps
            ' its earlier value, which leaves nothing selected on a freshly built list. With codes
            ' 1 and 3, a stored value of 1 selects index 0.
            For I = 0 To Auswahl_RLT_Anlagentyp.Items.Count - 1
                If (GetItemData(Auswahl_RLT_Anlagentyp, I) = .RLT_Anlagentyp) Then Auswahl_RLT_Anlagentyp.SelectedIndex = I
            Next I
            For I = 0 To Auswahl_RLT_Deckung_Kuehlleistung.Items.Count - 1
                If (GetItemData(Auswahl_RLT_Deckung_Kuehlleistung, I) = .RLT_Deckung_Kuehlleistung) Then Auswahl_RLT_Deckung_Kuehlleistung.SelectedIndex = I
            Next I
            Check_Waermerueckgewinnung_vorhanden.Checked = .Waermerueckgewinnung_vorhanden
            For I = 0 To Auswahl_WRG_Typ.Items.Count - 1
                If (GetItemData(Auswahl_WRG_Typ, I) = .WRG_Typ) Then Auswahl_WRG_Typ.SelectedIndex = I
            Next I
            For I = 0 To Auswahl_WRG_Groesse.Items.Count - 1
                If (GetItemData(Auswahl_WRG_Groesse, I) = .WRG_Groesse) Then Auswahl_WRG_Groesse.SelectedIndex = I
            Next I
            Check_Heizregister_vorhanden.Checked = .Heizregister_vorhanden
            For I = 0 To Auswahl_Auslegungstemperaturen.Items.Count - 1
                If (GetItemData(Auswahl_Auslegungstemperaturen, I) = .Auslegungstemperaturen) Then Auswahl_Auslegungstemperaturen.SelectedIndex = I
            Next I
            ' Numeric fields go into the text boxes through Visual Basic's implicit conversion to
            ' String.
            Text_Vorlauftemperatur.Text = .Vorlauftemperatur
            Text_Ruecklauftemperatur.Text = .Ruecklauftemperatur
            ' The stored carrier value is compared with the factor-table index kept as item data,
            ' so it matches even when hidden factors make list positions differ from table
            ' indexes.
            For I = 0 To Auswahl_Energietraeger_h.Items.Count - 1
                If (GetItemData(Auswahl_Energietraeger_h, I) = .Energietraeger_h) Then Auswahl_Energietraeger_h.SelectedIndex = I
            Next I
            Check_Kuehlregister_vorhanden.Checked = .Kuehlregister_vorhanden
            For I = 0 To Auswahl_Energietraeger_c.Items.Count - 1
                If (GetItemData(Auswahl_Energietraeger_c, I) = .Energietraeger_c) Then Auswahl_Energietraeger_c.SelectedIndex = I
            Next I
            ' The humidifier type is matched against codes 1 to 3, which the constructor attached
            ' to list positions 0 to 2.
            Check_Befeuchter_vorhanden.Checked = .Befeuchter_vorhanden
            For I = 0 To Auswahl_Befeuchter_Typ.Items.Count - 1
                If (GetItemData(Auswahl_Befeuchter_Typ, I) = .Befeuchter_Typ) Then Auswahl_Befeuchter_Typ.SelectedIndex = I
            Next I
            For I = 0 To Auswahl_Energietraeger_m.Items.Count - 1
                If (GetItemData(Auswahl_Energietraeger_m, I) = .Energietraeger_m) Then Auswahl_Energietraeger_m.SelectedIndex = I
            Next I
            For I = 0 To Auswahl_Feuchteanforderung.Items.Count - 1
                If (GetItemData(Auswahl_Feuchteanforderung, I) = .Feuchteanforderung) Then Auswahl_Feuchteanforderung.SelectedIndex = I
            Next I
            ' The supply fan values are restored together: its presence flag, pressure loss,
            ' efficiency, the flag for a manufacturer power value, and that power value itself.
            Check_Zuluftventilator_vorhanden.Checked = .Zuluftventilator_vorhanden
            Text_Gesamtdruckverlust_Zuluft.Text = .Gesamtdruckverlust_Zuluft
            Text_Gesamtwirkungsgrad_Zuluft.Text = .Gesamtwirkungsgrad_Zuluft
            Check_Leistungsaufnahme_Zuluft.Checked = .Leistungsaufnahme_Zuluft_vorhanden
            Text_Leistungsaufnahme_Zuluft.Text = .Leistungsaufnahme_Zuluft
            Text_Anlagenspezifische_Zulufttemperatur.Text = .Anlagenspezifische_Zulufttemperatur
            ' The exhaust fan fields mirror the supply fan fields above, one for one.
            Check_Abluftventilator_vorhanden.Checked = .Abluftventilator_vorhanden
            Text_Gesamtdruckverlust_Abluft.Text = .Gesamtdruckverlust_Abluft
            Text_Gesamtwirkungsgrad_Abluft.Text = .Gesamtwirkungsgrad_Abluft
            Check_Leistungsaufnahme_Abluft.Checked = .Leistungsaufnahme_Abluft_vorhanden
            Text_Leistungsaufnahme_Abluft.Text = .Leistungsaufnahme_Abluft
            Text_Nutzungsgrad_Uebergabe_Heizen.Text = .Nutzungsgrad_Uebergabe_Heizen
            Text_Nutzungsgrad_Uebergabe_Kuehlen.Text = .Nutzungsgrad_Uebergabe_Kuehlen
            For I = 0 To Auswahl_Verteilung_Lage.Items.Count - 1
                If (GetItemData(Auswahl_Verteilung_Lage, I) = .Verteilung_Lage) Then Auswahl_Verteilung_Lage.SelectedIndex = I
            Next I
            Text_Verteilung_Oberflaeche.Text = .Verteilung_Oberflaeche
            For I = 0 To Auswahl_Referenzanlage.Items.Count - 1
                If (GetItemData(Auswahl_Referenzanlage, I) = .Referenzanlage) Then Auswahl_Referenzanlage.SelectedIndex = I
            Next I
            ' FormatNumber with -1 digits after the decimal point uses the regional default for
            ' the number of decimals, unlike the other text boxes, which receive the plain
            ' converted value.
            Text_Flaeche.Text = FormatNumber(.Flaeche, -1)
        End With

        ' The flag is set only after every control has been filled, so it changes from 0 to 1 at
        ' this point and nowhere earlier in the shown code.
        Ladenfertig = 1

        ' Aktualisieren is called only once the flag is already 1, so it runs with loading marked
        ' as finished.
        Aktualisieren()

    End Sub
End Class
