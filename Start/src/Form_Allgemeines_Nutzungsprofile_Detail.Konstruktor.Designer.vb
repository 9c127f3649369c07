Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class Form_Allgemeines_Nutzungsprofile_Detail
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal Nummer_Randbedingung As Single)
        MyBase.New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Jede Initialisierung nach dem InitializeComponent()-Aufruf durchführen
        ' Hintergrundfarbe Definieren
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_version.TabStyle(VB_Version.Optik, Me.UltraTabControl)
        ' Gruppenfeld
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Me.Group_Allgemein)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Me.Group_Nutzungszeiten)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Me.Group_Raumluftkonditionen)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Me.Group_Luftvolumenstrom)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Me.Group_Beleuchtung)
        Modul_Version.GroupBoxstyle(VB_version.Optik, Me.Group_Personenbelegung)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Me.Group_Innere_Waermequellen)

        VB_Nummer_Randbedingung = Nummer_Randbedingung
        Me.Text = CStr(VB_Nummer_Randbedingung)



        Dim VB_Index As Single

        For VB_Index = 0 To 9
            Me.Combo_Taegliche_Nutzungszeit_von.Items.Add("0" & CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Nutzungszeit_von, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Nutzungszeit_bis.Items.Add("0" & CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Nutzungszeit_bis, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Betriebszeit_RLT_von.Items.Add("0" & CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Betriebszeit_RLT_von, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Betriebszeit_RLT_bis.Items.Add("0" & CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Betriebszeit_RLT_bis, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Betriebszeit_Heizung_von.Items.Add("0" & CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Betriebszeit_Heizung_von, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Betriebszeit_Heizung_bis.Items.Add("0" & CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Betriebszeit_Heizung_bis, CInt(VB_Index), CInt(VB_Index))
        Next
        For VB_Index = 10 To 24
            Me.Combo_Taegliche_Nutzungszeit_von.Items.Add(CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Nutzungszeit_von, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Nutzungszeit_bis.Items.Add(CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Nutzungszeit_bis, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Betriebszeit_RLT_von.Items.Add(CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Betriebszeit_RLT_von, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Betriebszeit_RLT_bis.Items.Add(CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Betriebszeit_RLT_bis, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Betriebszeit_Heizung_von.Items.Add(CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Betriebszeit_Heizung_von, CInt(VB_Index), CInt(VB_Index))
            Me.Combo_Taegliche_Betriebszeit_Heizung_bis.Items.Add(CStr(VB_Index) & ":00")
            VB6.SetItemData(Me.Combo_Taegliche_Betriebszeit_Heizung_bis, CInt(VB_Index), CInt(VB_Index))
        Next
        Me.Combo_Feuchteanforderung.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_keine) & " " & MySprache(My.Settings.Beschriftung_Feuchteanforderung))
        VB6.SetItemData(Me.Combo_Feuchteanforderung, 0, 0)
        Me.Combo_Feuchteanforderung.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_mit_Toleranz))
        VB6.SetItemData(Me.Combo_Feuchteanforderung, 1, 1)
        Me.Combo_Feuchteanforderung.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_ohne_Toleranz))
        VB6.SetItemData(Me.Combo_Feuchteanforderung, 2, 2)

        Me.Combo_Klimakennwerttabelle_2018.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_keine))
        VB6.SetItemData(Me.Combo_Klimakennwerttabelle_2018, 0, 0)
        For VB_Index = 2 To 15
            Me.Combo_Klimakennwerttabelle_2018.Items.Add("A" & CStr(VB_Index))
            VB6.SetItemData(Me.Combo_Klimakennwerttabelle_2018, CInt(VB_Index - 1), CInt(VB_Index))
        Next

        Me.Combo_Klimakennwerttabelle_1_2023.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_keine))
        VB6.SetItemData(Me.Combo_Klimakennwerttabelle_1_2023, 0, 0)
        For VB_Index = 3 To 36
            Me.Combo_Klimakennwerttabelle_1_2023.Items.Add("A" & CStr(VB_Index))
            VB6.SetItemData(Me.Combo_Klimakennwerttabelle_1_2023, CInt(VB_Index - 2), CInt(VB_Index))
        Next

        Me.Combo_Klimakennwerttabelle_2_2023.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_keine))
        VB6.SetItemData(Me.Combo_Klimakennwerttabelle_2_2023, 0, 0)
        For VB_Index = 3 To 36
            Me.Combo_Klimakennwerttabelle_2_2023.Items.Add("A" & CStr(VB_Index))
            VB6.SetItemData(Me.Combo_Klimakennwerttabelle_2_2023, CInt(VB_Index - 2), CInt(VB_Index))
        Next
        
        Me.UltraTabControl.Tabs.Item(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Me.Group_Allgemein.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Me.UltraTabControl.Tabs.Item(1).Text = MySprache(My.Settings.Beschriftung_Nutzungszeiten)
        Me.Group_Nutzungszeiten.Text = MySprache(My.Settings.Beschriftung_Nutzungszeiten)
        Me.UltraTabControl.Tabs.Item(2).Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Raumkonditionen_2)
        Me.Group_Raumluftkonditionen.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Raumkonditionen)
        Me.UltraTabControl.Tabs.Item(3).Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Luftvolumenstrom)
        Me.Group_Luftvolumenstrom.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Luftvolumenstrom)
        Me.UltraTabControl.Tabs.Item(4).Text = MySprache(My.Settings.Beschriftung_Beleuchtung)
        Me.Group_Beleuchtung.Text = MySprache(My.Settings.Beschriftung_Beleuchtung)
        Me.UltraTabControl.Tabs.Item(5).Text = MySprache(My.Settings.Beschriftung_Personenbelegung)
        Me.Group_Personenbelegung.Text = MySprache(My.Settings.Beschriftung_Personenbelegung)
        Me.UltraTabControl.Tabs.Item(6).Text = MySprache(My.Settings.Beschriftung_Interne_Waermequellen)
        Me.Group_Innere_Waermequellen.Text = MySprache(My.Settings.Beschriftung_Interne_Waermequellen)
        Me.UltraTabControl.Tabs.Item(7).Text = MySprache(My.Settings.Beschriftung_Automationsgrad)
        Me.Group_Automationsgrad.Text = MySprache(My.Settings.Beschriftung_Automationsgrad)
        Me.Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Me.Label_Beschreibung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Beschreibung)
        Me.CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        Me.Label_DIN_Hinweis.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_DIN)
        Me.Label_Nutzungszeit.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_taegl_Nutzungszeit)
        Me.Label_Nutzungstage.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage)
        Me.Label_Nutzungsstunden_Tag.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Tag)
        Me.Label_Nutzungsstunden_Nacht.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Nacht)
        Me.Label_Betriebszeit_RLT.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_RLT)
        Me.Label_Betriebszeit_Heizung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_Heizung)
        Me.Label_Betriebstage_RLT.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_jaehr_Betriebstage_RLT)
        Me.Label_von.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_von)
        Me.Label_bis.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_bis)
        Me.Label_Uhr_1.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Uhr)
        Me.Label_Uhr_2.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Uhr)
        Me.Label_Uhr_3.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Uhr)
        Me.Label_Raum_Solltemperatur_Heizung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Raum_Solltemperatur_Heizung)
        Me.Label_Raum_Solltemperatur_Kuehlung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Raum_Solltemperatur_Kuehlung)
        Me.Label_Minimaltemperatur_Auslegung_Heizung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Minimaltemperatur_Auslegung_Heizung)
        Me.Label_Minimaltemperatur_Auslegung_Kuehlung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Minimaltemperatur_Auslegung_Kuehlung)
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Temperaturabsenkung_reduzierter_Betrieb)
        Me.Label_Feuchteanforderung.Text = MySprache(My.Settings.Beschriftung_Feuchteanforderung)
        Me.Label_Klimakennwerttabelle.Text = MySprache(My.Settings.Beschriftung_Klimakennwerttabelle)
        Me.Label_keine_Kuehlfunktion_Referenzgebaeude.Text = MySprache(My.Settings.Beschriftung_keine_Kuehlfunktion_Referenzgebaeude)
        Me.Label_Mindesaussenluftvolumenstrom.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Mindesaussenluftvolumenstrom)
        Me.Label_personenbezogen.Text = MySprache(My.Settings.Beschriftung_personenbezogen)
        Me.Label_Einheit_Personenbezogen.Text = "m³/h " & MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_und_Person)
        Me.Label_flaechenbezogen.Text = MySprache(My.Settings.Beschriftung_Flaechenbezogen)
        Me.Label_Mindestaußenluftvolumenstrom_Gebaeude.Text = MySprache(My.Settings.Beschriftung_Mindestaußenluftvolumenstrom_Gebaeude)
        Me.Label_Relative_Abwesenheit_RLT.Text = MySprache(My.Settings.Beschriftung_Relative_Abwesenheit_RLT)
        Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit.Text = MySprache(My.Settings.Beschriftung_Teilbetriebsfaktor_Gebaeudebetriebszeit)
        Me.Label_mechanischer_Aussenluftvolumenstrom.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_mechanischer_Aussenluftvolumenstrom)
        Me.Label_Luftwechsel.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Luftwechsel)
        Me.Label_Luftwechsel_nur_Luft.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Luftwechsel_nur_Luft)
        Me.Label_von_2.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_von)
        Me.Label_bis_2.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_bis)
        Me.Label_Wartungswert_der_Beleuchtungsstaerke.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Wartungswert_der_Beleuchtungsstaerke)
        Me.Label_Hoehe_der_Nutzebene.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Hoehe_der_Nutzebene)
        Me.Label_Minderungsfaktor.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Minderungsfaktor)
        Me.Label_relative_Abwesenheit.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_relative_Abwesenheit)
        Me.Label_Raumindex.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Raumindex)
        Me.Label_Minderungsfaktor_Gebaeudebetriebszeit.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Minderungsfaktor_Gebaeudebetriebszeit)
        Me.Label_maximale_Belegungsdichte.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_maximale_Belegungsdichte)
        Me.Label_gering.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_gering)
        Me.Label_mittel.Text = MySprache(My.Settings.Beschriftung_mittel)
        Me.Label_hoch.Text = MySprache(My.Settings.Beschriftung_hoch)
        Me.Label_Person.Text = "m²/" & MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Person)
        Me.Label_tief.Text = MySprache(My.Settings.Beschriftung_tief)
        Me.Label_mittel_2.Text = MySprache(My.Settings.Beschriftung_mittel)
        Me.Label_hoch_2.Text = MySprache(My.Settings.Beschriftung_hoch)
        Me.Label_max_spezifische_Leistung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_max_spezifische_Leistung)
        Me.Label_Watt_Personen.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Watt_Personen)
        Me.Label_Waermezufuhr_Personen_je_Tag.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Waermezufuhr_Personen_je_Tag)
        Me.Label_Arbeitshilfen.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Arbeitshilfen)
        Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Waermezufuhr_Arbeitshilfen_je_Tag)
        Me.Label_Waermezufuhr_je_Tag.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Waermezufuhr_je_Tag)
        Me.Label_Summand_Automation.Text = MySprache(My.Settings.Beschriftung_Summand_Automation)
        Me.Label_f_adapt.Text = MySprache(My.Settings.Beschriftung_f_adapt)

        Me.Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Me.Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 5, 6, 8, 10, 12
                ' Bis EnEV 2023
                Me.Text_Nummer_2018.Visible = True
                Me.Text_Nummer_2023.Visible = False
                Me.Check_Uebergeordnete_Nutzung.Visible = False
                Me.Label_Klima_Kennwerttabelle_2023.Visible = False
                Me.Combo_Klimakennwerttabelle_1_2023.Visible = False
                Me.Combo_Klimakennwerttabelle_2_2023.Visible = False
                Me.Check_Nutzung_niedrige_Innentemperatur.Visible = False
                Me.Label_minus_1_Stufe.Visible = False
                Me.Label_plus_1_Stufe.Visible = False
                Me.Label_plus_2_Stufe.Visible = False
                Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Visible = False
                Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Visible = False
                Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Visible = False
                Me.Label_Anpassungsfaktor_vertikaler_Flaechen.Visible = False
                Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen.Visible = False
                Me.Text_Anpassungsfaktor_vertikaler_Flaechen.Visible = False
                Me.Label_Waermezufuhr.Visible = False
                Me.Label_Waermezufuhr_je_Tag.Visible = False
                Me.Einheit_Waermezufuhr_je_Tag.Visible = False
                Me.Text_Intern_Waermezufuhr_tief.Visible = False
                Me.Text_Intern_Waermezufuhr_mittel.Visible = False
                Me.Text_Intern_Waermezufuhr_hoch.Visible = False
            Case 14
                ' ab 2023
                Me.Text_Nummer_2018.Visible = False
                Me.Text_Nummer_2023.Visible = True
                Me.Check_Uebergeordnete_Nutzung.Visible = True
                Me.Label_Klima_Kennwerttabelle_2023.Visible = True
                Me.Combo_Klimakennwerttabelle_1_2023.Visible = True
                Me.Combo_Klimakennwerttabelle_2_2023.Visible = True
                Me.Check_Nutzung_niedrige_Innentemperatur.Visible = True
                Me.Label_minus_1_Stufe.Visible = True
                Me.Label_plus_1_Stufe.Visible = True
                Me.Label_plus_2_Stufe.Visible = True
                Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Visible = True
                Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Visible = True
                Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Visible = True
                Me.Label_Anpassungsfaktor_vertikaler_Flaechen.Visible = True
                Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen.Visible = True
                Me.Text_Anpassungsfaktor_vertikaler_Flaechen.Visible = True
                Me.Label_Waermezufuhr.Visible = True
                Me.Label_Waermezufuhr_je_Tag.Visible = True
                Me.Einheit_Waermezufuhr_je_Tag.Visible = True
                Me.Text_Intern_Waermezufuhr_tief.Visible = True
                Me.Text_Intern_Waermezufuhr_mittel.Visible = True
                Me.Text_Intern_Waermezufuhr_hoch.Visible = True
        End Select

    End Sub
End Class
