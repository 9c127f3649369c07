' Manages the dialog that edits one entry of the air-handling table VB_Luftaufbereitung, selected
' by VB_Nummer_Anlage, and keeps its controls consistent with each other. OK copies every control
' value into that entry, Cancel closes without writing, and both set Sofortbeenden to 1 so
' OnClosing skips its confirmation prompt. Most selection and checkbox changes route through
' Aktualisieren, which does nothing until Ladenfertig is 1. Aktualisieren then sets tab visibility
' and enabled states from the system type and from the number returned by
' Class_18599_3_2018.Anlagennummer. Numeric text boxes fall back to 0 when left with non-numeric
' text.
Option Strict Off
Option Explicit On

Imports Infragistics.Win
Imports DLL_18599
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Public Class Form_Anlage_Luftaufbereitung_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the dialog into the current table entry and closes it. An empty description stops the
    ''' save with a message, and the dialog stays visible with focus on the description box.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            ' Only the description is checked up front; numeric fields are validated by the
            ' conversions below.
            If Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' The form is hidden before writing, and the Catch block makes it visible again. A
            ' failed conversion therefore returns the user to the still-open dialog rather than
            ' closing it.
            Me.Visible = False


            ' The With targets the stored array element itself, so each assignment takes effect
            ' immediately. If a later conversion throws, the fields assigned before it keep their
            ' new values.
            With VB_Luftaufbereitung(VB_Nummer_Anlage)

                .Bezeichnung = Text_Bezeichnung.Text
                .Aktiv = CheckAktiv.Checked

                ' Combo boxes are saved by the item data of the selected entry, not by its index
                ' or text. Aktualisieren reads them the same way, so both sides agree on the
                ' codes.
                .RLT_Anlagentyp = GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex)
                .RLT_Deckung_Kuehlleistung = GetItemData(Auswahl_RLT_Deckung_Kuehlleistung, Auswahl_RLT_Deckung_Kuehlleistung.SelectedIndex)

                .Waermerueckgewinnung_vorhanden = Check_Waermerueckgewinnung_vorhanden.Checked
                .WRG_Typ = GetItemData(Auswahl_WRG_Typ, Auswahl_WRG_Typ.SelectedIndex)
                .WRG_Groesse = GetItemData(Auswahl_WRG_Groesse, Auswahl_WRG_Groesse.SelectedIndex)

                .Heizregister_vorhanden = Check_Heizregister_vorhanden.Checked
                .Auslegungstemperaturen = GetItemData(Auswahl_Auslegungstemperaturen, Auswahl_Auslegungstemperaturen.SelectedIndex)

                ' CType from String to Single throws on empty or non-numeric text. The exception
                ' lands in the Catch block, which shows its message and aborts the rest of the
                ' save.
                .Vorlauftemperatur = CType(Text_Vorlauftemperatur.Text, Single)
                .Ruecklauftemperatur = CType(Text_Ruecklauftemperatur.Text, Single)

                .Energietraeger_h = GetItemData(Auswahl_Energietraeger_h, Auswahl_Energietraeger_h.SelectedIndex)

                .Kuehlregister_vorhanden = Check_Kuehlregister_vorhanden.Checked
                .Energietraeger_c = GetItemData(Auswahl_Energietraeger_c, Auswahl_Energietraeger_c.SelectedIndex)

                .Befeuchter_vorhanden = Check_Befeuchter_vorhanden.Checked
                .Befeuchter_Typ = GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex)

                .Energietraeger_m = GetItemData(Auswahl_Energietraeger_m, Auswahl_Energietraeger_m.SelectedIndex)
                .Feuchteanforderung = GetItemData(Auswahl_Feuchteanforderung, Auswahl_Feuchteanforderung.SelectedIndex)


                .Zuluftventilator_vorhanden = Check_Zuluftventilator_vorhanden.Checked

                ' Pressure drop and efficiency are saved even when they are disabled because
                ' measured power input is checked. The flag on the next lines records which of the
                ' two sets applies.
                .Gesamtdruckverlust_Zuluft = CType(Text_Gesamtdruckverlust_Zuluft.Text, Single)
                .Gesamtwirkungsgrad_Zuluft = CType(Text_Gesamtwirkungsgrad_Zuluft.Text, Single)
                ' Saves the checkbox that Aktualisieren uses to switch between entering power
                ' input directly and entering pressure drop with efficiency.
                .Leistungsaufnahme_Zuluft_vorhanden = Check_Leistungsaufnahme_Zuluft.Checked
                .Leistungsaufnahme_Zuluft = CType(Text_Leistungsaufnahme_Zuluft.Text, Single)

                .Anlagenspezifische_Zulufttemperatur = CType(Text_Anlagenspezifische_Zulufttemperatur.Text, Single)


                .Abluftventilator_vorhanden = Check_Abluftventilator_vorhanden.Checked

                .Gesamtdruckverlust_Abluft = CType(Text_Gesamtdruckverlust_Abluft.Text, Single)
                .Gesamtwirkungsgrad_Abluft = CType(Text_Gesamtwirkungsgrad_Abluft.Text, Single)
                .Leistungsaufnahme_Abluft_vorhanden = Check_Leistungsaufnahme_Abluft.Checked
                .Leistungsaufnahme_Abluft = CType(Text_Leistungsaufnahme_Abluft.Text, Single)


                .Nutzungsgrad_Uebergabe_Heizen = CType(Text_Nutzungsgrad_Uebergabe_Heizen.Text, Single)
                .Nutzungsgrad_Uebergabe_Kuehlen = CType(Text_Nutzungsgrad_Uebergabe_Kuehlen.Text, Single)

                .Verteilung_Lage = GetItemData(Auswahl_Verteilung_Lage, Auswahl_Verteilung_Lage.SelectedIndex)
                .Verteilung_Oberflaeche = CType(Text_Verteilung_Oberflaeche.Text, Single)

                .Referenzanlage = GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)

            End With

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Visible = True
            Exit Sub
        End Try

        ' Setting the flag before Close makes OnClosing skip the "close window?" prompt for this
        ' deliberate exit.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Discards all edits: nothing is copied back to VB_Luftaufbereitung, and the flag suppresses
    ''' the confirmation in OnClosing.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        Me.Visible = False

        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Intercepts every close. MyBase.OnClosing runs first, so Closing event subscribers see the
    ''' event before the prompt can set Cancel.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        ' Sofortbeenden is still 0 only when the close did not come from OK or Cancel, such as the
        ' title-bar close button, and only then is the user asked.
        If Sofortbeenden = 0 Then
            Dim antwort  As Single
            ' MsgBox returns a MsgBoxResult. It is stored in a Single and compared numerically
            ' against MsgBoxResult.No.
            antwort = MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
            If antwort = MsgBoxResult.No Then
                ' Answering No cancels the close. Visible is set again so the dialog remains
                ' usable.
                e.Cancel = True
                Me.Visible = True
            Else
                ' On Yes the close proceeds without saving anything; only formschliessen is called
                ' here.
                formschliessen(Me.Name)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A single handler for every control whose change affects other controls. The two fan
    ''' checkboxes are in this list and are also set inside Aktualisieren, so changing the system
    ''' type can re-enter Aktualisieren once more. The second pass sees the same values and leaves
    ''' the states unchanged.
    ''' </summary>
    Private Sub Auswahl_Aktualisiert(sender As Object, e As EventArgs) Handles Auswahl_RLT_Anlagentyp.SelectedIndexChanged, Auswahl_WRG_Typ.SelectedIndexChanged, Auswahl_Feuchteanforderung.SelectedIndexChanged, Auswahl_WRG_Groesse.SelectedIndexChanged, Auswahl_Energietraeger_m.SelectedIndexChanged, Auswahl_Befeuchter_Typ.SelectedIndexChanged, Check_Heizregister_vorhanden.CheckedChanged, Check_Kuehlregister_vorhanden.CheckedChanged, Check_Befeuchter_vorhanden.CheckedChanged, Check_Waermerueckgewinnung_vorhanden.CheckedChanged, Check_Zuluftventilator_vorhanden.CheckedChanged, Check_Abluftventilator_vorhanden.CheckedChanged, Check_Leistungsaufnahme_Zuluft.CheckedChanged, Check_Leistungsaufnahme_Abluft.CheckedChanged, Auswahl_Verteilung_Lage.SelectedIndexChanged
        Aktualisieren()
    End Sub

    ''' <summary>
    ''' Recomputes tab visibility and enabled states from the current selections. Several controls
    ''' are set in more than one block, and the last assignment wins. The zone supply temperature
    ''' box, for example, is set by the type block and then overridden by the 51–54 range check
    ''' further down, so reordering blocks changes the outcome.
    ''' </summary>
    Private Sub Aktualisieren()
        Try
            ' While the form is still loading, Ladenfertig is not 1 and the whole method is a
            ' no-op. Control changes made during initialisation therefore trigger no cascade.
            If Ladenfertig = 1 Then


                ' A fresh calculation object is created on every call. It is used only for its
                ' Anlagennummer function, which maps the current selections to a system number.
                Dim Klasse_18599_3_2018 As New Class_18599_3_2018

                'Abhängigkeiten bzgl. Typ
                Select Case GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex)
                    ' Type 1 shows only the exhaust-fan tab among the component tabs and forces
                    ' the fan flags to exhaust only. Type 2 below is the mirror case with supply
                    ' only. Types other than 1–4 leave tab visibility and fan flags as they were.
                    Case 1
                        Tab_Lueftung.Tabs("Allgemeines").Visible = True
                        Tab_Lueftung.Tabs("Waermerueckgewinnung").Visible = False
                        Tab_Lueftung.Tabs("Heizregister").Visible = False
                        Tab_Lueftung.Tabs("Kuehlregister").Visible = False
                        Tab_Lueftung.Tabs("Befeuchter").Visible = False
                        Tab_Lueftung.Tabs("Zuluftventilator").Visible = False
                        Tab_Lueftung.Tabs("Abluftventilator").Visible = True
                        Tab_Lueftung.Tabs("Uebergabe").Visible = True
                        Tab_Lueftung.Tabs("Referenzanlage").Visible = True
                        Check_Zuluftventilator_vorhanden.Checked = False
                        Check_Abluftventilator_vorhanden.Checked = True
                    Case 2
                        Tab_Lueftung.Tabs("Allgemeines").Visible = True
                        Tab_Lueftung.Tabs("Waermerueckgewinnung").Visible = False
                        Tab_Lueftung.Tabs("Heizregister").Visible = False
                        Tab_Lueftung.Tabs("Kuehlregister").Visible = False
                        Tab_Lueftung.Tabs("Befeuchter").Visible = False
                        Tab_Lueftung.Tabs("Zuluftventilator").Visible = True
                        Tab_Lueftung.Tabs("Abluftventilator").Visible = False
                        Tab_Lueftung.Tabs("Uebergabe").Visible = True
                        Tab_Lueftung.Tabs("Referenzanlage").Visible = True
                        Check_Zuluftventilator_vorhanden.Checked = True
                        Check_Abluftventilator_vorhanden.Checked = False
                    ' Types 3 and 4 show every component tab and force both fans present.
                    Case 3, 4
                        Tab_Lueftung.Tabs("Allgemeines").Visible = True
                        Tab_Lueftung.Tabs("Waermerueckgewinnung").Visible = True
                        Tab_Lueftung.Tabs("Heizregister").Visible = True
                        Tab_Lueftung.Tabs("Kuehlregister").Visible = True
                        Tab_Lueftung.Tabs("Befeuchter").Visible = True
                        Tab_Lueftung.Tabs("Zuluftventilator").Visible = True
                        Tab_Lueftung.Tabs("Abluftventilator").Visible = True
                        Tab_Lueftung.Tabs("Uebergabe").Visible = True
                        Tab_Lueftung.Tabs("Referenzanlage").Visible = True
                        Check_Zuluftventilator_vorhanden.Checked = True
                        Check_Abluftventilator_vorhanden.Checked = True
                End Select

                'Abhängigkeiten von allen anderen
                Select Case GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex)
                    ' This enables or disables the supply temperature box by type, but the
                    ' Anlagennummer 51–54 check later overrides that box. The humidity requirement
                    ' setting made here does remain in effect.
                    Case 1, 2
                        Text_Anlagenspezifische_Zulufttemperatur.Enabled = False
                        Auswahl_Feuchteanforderung.Enabled = False
                    Case 3, 4
                        Text_Anlagenspezifische_Zulufttemperatur.Enabled = True
                        Auswahl_Feuchteanforderung.Enabled = True
                End Select
                Select Case GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex)
                    ' Only type 3 can enable the cooling-coverage selection, and only when its
                    ' system number lies in 1–49. A result of 12 enables it; 50 or 0 disables it.
                    Case 3
                        ' Anlagennummer is held as a Single, so the range tests compare floating
                        ' values. Integer results compare exactly.
                        Dim Anlagennummer_Deckung As Single

                        'Deckung Kühlleistung
                        Anlagennummer_Deckung = Klasse_18599_3_2018.Anlagennummer(GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex), GetItemData(Auswahl_Feuchteanforderung, Auswahl_Feuchteanforderung.SelectedIndex), _
                                                                GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Typ, Auswahl_WRG_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Groesse, Auswahl_WRG_Groesse.SelectedIndex), _
                                                                Check_Waermerueckgewinnung_vorhanden.Checked, Check_Befeuchter_vorhanden.Checked, Check_Heizregister_vorhanden.Checked, Check_Kuehlregister_vorhanden.Checked)

                        If Anlagennummer_Deckung >= 1 And Anlagennummer_Deckung <= 49 Then
                            Auswahl_RLT_Deckung_Kuehlleistung.Enabled = True
                        Else
                            Auswahl_RLT_Deckung_Kuehlleistung.Enabled = False
                        End If

                    Case 1, 2, 4
                        Auswahl_RLT_Deckung_Kuehlleistung.Enabled = False
                End Select

                ' The heat-recovery size enable set here is provisional. The system-number list
                ' further down decides it finally, so with heat recovery checked, the size box can
                ' still end up disabled.
                If Check_Waermerueckgewinnung_vorhanden.Checked Then
                    Auswahl_WRG_Typ.Enabled = True
                    Auswahl_WRG_Groesse.Enabled = True
                Else
                    Auswahl_WRG_Typ.Enabled = False
                    Auswahl_WRG_Groesse.Enabled = False
                End If

                ' The humidifier type and its energy carrier are usable only when a humidifier is
                ' present. Their stored values are still saved by OK regardless.
                If Check_Befeuchter_vorhanden.Checked Then
                    Auswahl_Befeuchter_Typ.Enabled = True
                    Auswahl_Energietraeger_m.Enabled = True
                Else
                    Auswahl_Befeuchter_Typ.Enabled = False
                    Auswahl_Energietraeger_m.Enabled = False
                End If

                'Grafik
                With Steuerelement_Anlage
                    ' The schematic control receives the system number plus the same inputs used
                    ' to compute it. Its Aktualisieren call comes last, after every property has
                    ' been assigned.
                    .Anlagennummer = Klasse_18599_3_2018.Anlagennummer(GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex), GetItemData(Auswahl_Feuchteanforderung, Auswahl_Feuchteanforderung.SelectedIndex), _
                                                              GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Typ, Auswahl_WRG_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Groesse, Auswahl_WRG_Groesse.SelectedIndex), _
                                                              Check_Waermerueckgewinnung_vorhanden.Checked, Check_Befeuchter_vorhanden.Checked, Check_Heizregister_vorhanden.Checked, Check_Kuehlregister_vorhanden.Checked)

                    ' Befeuchter_Typ is assigned here and again a few lines down with the same
                    ' value.
                    .RLT_Anlagentyp = GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex)
                    .Feuchteanforderung = GetItemData(Auswahl_Feuchteanforderung, Auswahl_Feuchteanforderung.SelectedIndex)
                    .Befeuchter_Typ = GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex)
                    .WRG_Typ = GetItemData(Auswahl_WRG_Typ, Auswahl_WRG_Typ.SelectedIndex)

                    .Waermerueckgewinnung_vorhanden = Check_Waermerueckgewinnung_vorhanden.Checked
                    .Heizregister_vorhanden = Check_Heizregister_vorhanden.Checked
                    .Kuehlregister_vorhanden = Check_Kuehlregister_vorhanden.Checked
                    .Befeuchter_vorhanden = Check_Befeuchter_vorhanden.Checked
                    .Befeuchter_Typ = GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex)
                    .Zuluftventilator_vorhanden = Check_Zuluftventilator_vorhanden.Checked
                    .Abluftventilator_vorhanden = Check_Abluftventilator_vorhanden.Checked

                    .Aktualisieren()

                End With

                ' Power input and pressure drop with efficiency are mutually exclusive inputs.
                ' Checking the box enables power input and disables the other two; unchecking
                ' reverses this.
                If Check_Leistungsaufnahme_Zuluft.Checked Then
                    Text_Leistungsaufnahme_Zuluft.Enabled = True
                    Text_Gesamtdruckverlust_Zuluft.Enabled = False
                    Text_Gesamtwirkungsgrad_Zuluft.Enabled = False
                Else
                    Text_Leistungsaufnahme_Zuluft.Enabled = False
                    Text_Gesamtdruckverlust_Zuluft.Enabled = True
                    Text_Gesamtwirkungsgrad_Zuluft.Enabled = True
                End If

                If Check_Leistungsaufnahme_Abluft.Checked Then
                    Text_Leistungsaufnahme_Abluft.Enabled = True
                    Text_Gesamtdruckverlust_Abluft.Enabled = False
                    Text_Gesamtwirkungsgrad_Abluft.Enabled = False
                Else
                    Text_Leistungsaufnahme_Abluft.Enabled = False
                    Text_Gesamtdruckverlust_Abluft.Enabled = True
                    Text_Gesamtwirkungsgrad_Abluft.Enabled = True
                End If

                Dim Anlagennummer As Single

                '###Abhängigkeiten für die freie Eingabe der Anlagenspezifischen Zulufttemperatur
                Anlagennummer = Klasse_18599_3_2018.Anlagennummer(GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex), GetItemData(Auswahl_Feuchteanforderung, Auswahl_Feuchteanforderung.SelectedIndex), _
                                                        GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Typ, Auswahl_WRG_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Groesse, Auswahl_WRG_Groesse.SelectedIndex), _
                                                        Check_Waermerueckgewinnung_vorhanden.Checked, Check_Befeuchter_vorhanden.Checked, Check_Heizregister_vorhanden.Checked, Check_Kuehlregister_vorhanden.Checked)

                ' The zone supply temperature is editable only for system numbers 51–54. For 52
                ' the box is enabled; for 50 or 55 it is disabled, whatever the type-based setting
                ' above chose.
                If Anlagennummer >= 51 And Anlagennummer <= 54 Then
                    Text_Anlagenspezifische_Zulufttemperatur.Enabled = True
                Else
                    Text_Anlagenspezifische_Zulufttemperatur.Enabled = False
                End If

                '###Abhängigkeiten für den Eingabe der WRG-Grösse
                Anlagennummer = Klasse_18599_3_2018.Anlagennummer(GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex), GetItemData(Auswahl_Feuchteanforderung, Auswahl_Feuchteanforderung.SelectedIndex), _
                                                        GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Typ, Auswahl_WRG_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Groesse, Auswahl_WRG_Groesse.SelectedIndex), _
                                                        Check_Waermerueckgewinnung_vorhanden.Checked, Check_Befeuchter_vorhanden.Checked, Check_Heizregister_vorhanden.Checked, Check_Kuehlregister_vorhanden.Checked)

                ' Heat-recovery size is enabled for system numbers 2–4, for 6–11, 13–18, 20–25,
                ' 27–32, 34–39, 41–46, and for 50 and 52–54. Numbers such as 1, 5, 12, 19, 47 or
                ' 51 fall outside the list, so the size box is disabled for them.
                If (Anlagennummer = 2 Or Anlagennummer = 3 Or Anlagennummer = 4 Or _
                    (Anlagennummer >= 6 And Anlagennummer <= 11) Or _
                    (Anlagennummer >= 13 And Anlagennummer <= 18) Or _
                    (Anlagennummer >= 20 And Anlagennummer <= 25) Or _
                    (Anlagennummer >= 27 And Anlagennummer <= 32) Or _
                    (Anlagennummer >= 34 And Anlagennummer <= 39) Or _
                    (Anlagennummer >= 41 And Anlagennummer <= 46) Or _
                    Anlagennummer = 50 Or Anlagennummer = 52 Or Anlagennummer = 53 Or Anlagennummer = 54) Then
                    Auswahl_WRG_Groesse.Enabled = True
                Else
                    Auswahl_WRG_Groesse.Enabled = False
                End If


                ' A system number of 0 means the combination of selections maps to no system. OK
                ' is disabled until the user picks a combination that yields a nonzero number.
                If Klasse_18599_3_2018.Anlagennummer(GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex), GetItemData(Auswahl_Feuchteanforderung, Auswahl_Feuchteanforderung.SelectedIndex), _
                                                        GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Typ, Auswahl_WRG_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Groesse, Auswahl_WRG_Groesse.SelectedIndex), _
                                                        Check_Waermerueckgewinnung_vorhanden.Checked, Check_Befeuchter_vorhanden.Checked, Check_Heizregister_vorhanden.Checked, Check_Kuehlregister_vorhanden.Checked) = 0 Then
                    Button_OK.Enabled = False
                Else
                    Button_OK.Enabled = True
                End If

                '###Abhängigkeiten für die Eingabe des Heizungs-Nutzungsgrades
                Anlagennummer = Klasse_18599_3_2018.Anlagennummer(GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex), GetItemData(Auswahl_Feuchteanforderung, Auswahl_Feuchteanforderung.SelectedIndex), _
                                                        GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Typ, Auswahl_WRG_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Groesse, Auswahl_WRG_Groesse.SelectedIndex), _
                                                        Check_Waermerueckgewinnung_vorhanden.Checked, Check_Befeuchter_vorhanden.Checked, Check_Heizregister_vorhanden.Checked, Check_Kuehlregister_vorhanden.Checked)

                ' Heating transfer efficiency and heating energy carrier are enabled for system
                ' numbers 1–46 and 51–54. For 48 both are disabled; for 53 both are enabled.
                If (Anlagennummer >= 1 And Anlagennummer <= 46) Or (Anlagennummer >= 51 And Anlagennummer <= 54) Then
                    Text_Nutzungsgrad_Uebergabe_Heizen.Enabled = True
                    Auswahl_Energietraeger_h.Enabled = True
                Else
                    Text_Nutzungsgrad_Uebergabe_Heizen.Enabled = False
                    Auswahl_Energietraeger_h.Enabled = False
                End If

                '###Abhängigkeiten für die Eingabe des Kälte-Nutzungsgrades
                Anlagennummer = Klasse_18599_3_2018.Anlagennummer(GetItemData(Auswahl_RLT_Anlagentyp, Auswahl_RLT_Anlagentyp.SelectedIndex), GetItemData(Auswahl_Feuchteanforderung, Auswahl_Feuchteanforderung.SelectedIndex), _
                                                        GetItemData(Auswahl_Befeuchter_Typ, Auswahl_Befeuchter_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Typ, Auswahl_WRG_Typ.SelectedIndex), GetItemData(Auswahl_WRG_Groesse, Auswahl_WRG_Groesse.SelectedIndex), _
                                                        Check_Waermerueckgewinnung_vorhanden.Checked, Check_Befeuchter_vorhanden.Checked, Check_Heizregister_vorhanden.Checked, Check_Kuehlregister_vorhanden.Checked)

                ' Cooling inputs use the narrower range 1–46. With system number 53, for instance,
                ' the heating fields are enabled while the cooling fields are disabled.
                If Anlagennummer >= 1 And Anlagennummer <= 46 Then
                    Text_Nutzungsgrad_Uebergabe_Kuehlen.Enabled = True
                    Auswahl_Energietraeger_c.Enabled = True
                Else
                    Text_Nutzungsgrad_Uebergabe_Kuehlen.Enabled = False
                    Auswahl_Energietraeger_c.Enabled = False
                End If


                ' The distribution-location item data controls the surface field: 0 disables it
                ' and 1 enables it. Any other code leaves the field's enabled state unchanged.
                Select Case GetItemData(Auswahl_Verteilung_Lage, Auswahl_Verteilung_Lage.SelectedIndex)
                    Case 0
                        Text_Verteilung_Oberflaeche.Enabled = False
                    Case 1
                        Text_Verteilung_Oberflaeche.Enabled = True
                End Select



            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Relies on Option Strict Off for late-bound access to Text and Select on sender. It
    ''' guarantees that each listed box holds numeric text after it loses focus, which the Single
    ''' conversions in the OK handler require.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Text_Vorlauftemperatur.LostFocus, Text_Ruecklauftemperatur.LostFocus, Text_Anlagenspezifische_Zulufttemperatur.LostFocus, Text_Leistungsaufnahme_Zuluft.LostFocus, Text_Gesamtwirkungsgrad_Zuluft.LostFocus, Text_Gesamtwirkungsgrad_Abluft.LostFocus, Text_Gesamtdruckverlust_Zuluft.LostFocus, Text_Gesamtdruckverlust_Abluft.LostFocus, Text_Leistungsaufnahme_Abluft.LostFocus, Text_Nutzungsgrad_Uebergabe_Kuehlen.LostFocus, Text_Nutzungsgrad_Uebergabe_Heizen.LostFocus, Text_Verteilung_Oberflaeche.LostFocus
        ' IsNumeric is false for empty text too, so a cleared box is also reset.
        If Not IsNumeric(sender.Text) Then
            ' The Integer 0 is converted to the text "0". Focus then returns to the box so the
            ' user can correct it.
            sender.text = 0
            sender.select()
        Else

        End If

    End Sub


End Class
