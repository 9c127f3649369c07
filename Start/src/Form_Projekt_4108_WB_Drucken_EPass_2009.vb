' Edits the energy certificate data held in the shared VB_Allgemein.Energieausweis structure and,
' on request, writes it with project, address, company and result data into a sectioned key/value
' file that is then opened. The constructor fixes the print type and fills both combo boxes with
' item data codes. The Load handler copies the shared values into the controls, and
' Daten_speichern copies them back. OK saves and closes, while the generate button saves and then,
' for types 2 and 3 outside the demo, has Energiepass_erstellen write the file and starts it. The
' stored type decides the title, whether a file is produced and which area divides the per-carrier
' demand.
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class Form_Projekt_4108_WB_Drucken_EPass_2009

    ''' <summary>
    ''' Print type, set once in the constructor and never changed. The shown code handles 2, 3 and
    ''' 4: 2 and 4 get the 4108 title and 3 the 18599 title. Only 2 and 3 produce a file. Any other
    ''' value keeps the designer title and makes the generate button only save.
    ''' </summary>
    Private Ausdrucktyp As Single
    '----------------------------------------------------------------------------------------------------
    Public Sub New(ByVal Typ As Single)
        ' Allgemeine Form-Einstellungen
        InitializeComponent()
        ' Stored before the Select below, and read again later by the generate handler and
        ' Energiepass_erstellen.
        Ausdrucktyp = Typ

        Select Case Ausdrucktyp
            Case 2, 4
                Me.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Drucken) & " [" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Wohnbau_4108) & "]"
            Case 3
                Me.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Drucken) & " [" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Wohnbau_18599) & "]"
        End Select

        ' Initialisierung der Bedienoberfläche
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Energieausweis)

        ' The item data equals the list position (0 to 3). These codes are what Load matches
        ' against Randbedingung_Anlass and what Energiepass_erstellen turns into the Ausstellgrund
        ' flags, so order and codes must stay aligned with that Select.
        Combo_Anlass.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
        SetItemData(Combo_Anlass, 0, 0)

        Combo_Anlass.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Gebaeudetyp_1))
        SetItemData(Combo_Anlass, 1, 1)

        Combo_Anlass.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Gebaeudetyp_2))
        SetItemData(Combo_Anlass, 2, 2)

        Combo_Anlass.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Gebaeudetyp_3))
        SetItemData(Combo_Anlass, 3, 3)

        ' -----------------------------------------------

        Combo_Datenerhebung.Items.Clear()
        ' Codes 0 and 1 here correspond to the Datenerhebung_Eigentuemer and
        ' Datenerhebung_Aussteller cases in Energiepass_erstellen.
        Combo_Datenerhebung.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Eigentuemer))
        SetItemData(Combo_Datenerhebung, 0, 0)

        Combo_Datenerhebung.Items.Add(Modul_Sprache.MySprache(My.Settings.Beschriftung_Aussteller))
        SetItemData(Combo_Datenerhebung, 1, 1)

        ' -----------------------------------------------

        Group_Energieausweis.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Energieausweis)
        ' Only captions are set here; the values themselves are filled in Load, which runs after
        ' the constructor, so the combo items already exist when Load selects them.
        Label_Registriernummer.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Registriernummer)
        Label_Anlass.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Anlass)
        Label_Datenerhebung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Datenerhebung)
        Label_Ausstelldatum.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Ausstelldatum)
        Label_Gueltig_bis.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Gueltig_bis)
        Label_Erneuerbare_Energien.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
        Label_Lueftung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Lueftung)
        Check_Sommerlicher_WS.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Sommerlicher_WS_eingehalten)
        Check_Weitere_Informationen.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Weitere_Informationen)

        ' ----------------------------------------------------------------------
        Button_Energieausweis_erzeugen.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Energieausweis_erzeugen)
        Button_Abbrechen.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speichern)

    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub Form_Projekt_4108_WB_Drucken_EPass_2009_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Loop counter declared as Single, hence the CInt conversions when it is used as an index.
        Dim i As Single

        Text_Registriernummer.Text = VB_Allgemein.Energieausweis.Registriernummer


        ' Searches for the item whose code equals the stored code. For example, stored Anlass 2
        ' selects the third entry. If no item matches, SelectedIndex stays at its initial -1 and
        ' the box shows nothing.
        For i = 0 To Combo_Anlass.Items.Count - 1
            If GetItemData(Combo_Anlass, CInt(i)) = VB_Allgemein.Energieausweis.Randbedingung_Anlass Then
                Combo_Anlass.SelectedIndex = CInt(i)
            End If
        Next

        ' Same lookup for the data collection code. A stored value outside 0 and 1 leaves the box
        ' unselected.
        For i = 0 To Combo_Datenerhebung.Items.Count - 1
            If GetItemData(Combo_Datenerhebung, CInt(i)) = VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung Then
                Combo_Datenerhebung.SelectedIndex = CInt(i)
            End If
        Next

        ' DateTimePicker.Value rejects dates outside the picker's MinDate/MaxDate range with an
        ' exception, so the stored dates must lie inside that range for the form to load.
        DateAktuell.Value = VB_Allgemein.Energieausweis.Ausstellungsdatum
        DateGueltig.Value = VB_Allgemein.Energieausweis.Gueltig_bis

        Text_Erneuerbare_Energien.Text = VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text
        Text_Lueftung.Text = VB_Allgemein.Energieausweis.Lueftung_Text

        Check_Sommerlicher_WS.Checked = VB_Allgemein.Energieausweis.Check_Sommerlicher_WS
        Check_Weitere_Informationen.Checked = VB_Allgemein.Energieausweis.Check_Weitere_Informationen
    End Sub


    '----------------------------------------------------------------------------------------------------
    '--------------E = Events------------------------------------------------------------------------------
    '----------------------------------------------------------------------------------------------------
    Private Sub Button_Abbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Abbrechen.Click
        ' Closes without calling Daten_speichern, so the shared structure keeps its previous
        ' values.
        Me.Close()
    End Sub
    Private Sub Button_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_OK.Click
        ' Saving must come before closing, because the values are read from the controls.
        Daten_speichern()
        Me.Close()
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub Daten_speichern()
        ' Every edited field is overwritten from the controls, whether or not the user changed it.
        ' Fields not shown on this form are left untouched.
        VB_Allgemein.Energieausweis.Registriernummer = Text_Registriernummer.Text
        ' With no selection, SelectedIndex -1 is passed to GetItemData, so whatever that returns
        ' for -1 becomes the stored code.
        VB_Allgemein.Energieausweis.Randbedingung_Anlass = GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
        VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung = GetItemData(Combo_Datenerhebung, Combo_Datenerhebung.SelectedIndex)
        VB_Allgemein.Energieausweis.Ausstellungsdatum = DateAktuell.Value
        VB_Allgemein.Energieausweis.Gueltig_bis = DateGueltig.Value
        VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text = Text_Erneuerbare_Energien.Text
        VB_Allgemein.Energieausweis.Lueftung_Text = Text_Lueftung.Text
        VB_Allgemein.Energieausweis.Check_Sommerlicher_WS = Check_Sommerlicher_WS.Checked
        VB_Allgemein.Energieausweis.Check_Weitere_Informationen = Check_Weitere_Informationen.Checked
    End Sub
    '----------------------------------------------------------------------------------------------------
    Private Sub Button_Energieausweis_erzeugen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Energieausweis_erzeugen.Click
        ' Energiepass_erstellen reads only the shared structures, never the controls, so the
        ' current entries must be saved first or the file would carry the old values.
        Daten_speichern()
        '-----------------------------------------------------------------------------------------------------
        Select Case Ausdrucktyp
            Case 2, 3
                ' Demo installations get a warning and no file.
                If VB_Version.Registrierung.Demo = True Then
                    MessageBox.Show("Mit der Demoversion können Sie keinen Energieausweis erstellen.",
                                    My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    ' Fixed file under the temp subfolder of DatenPfadTemp. It is deleted first so
                    ' that every run starts from a new file, and so the existence check afterwards
                    ' reflects only this run.
                    Dim Datei As String = VB_Version.DatenPfadTemp & "\temp\Energiepass.depa"
                    If File.Exists(Datei) = True Then
                        Kill(Datei)
                    End If

                    Energiepass_erstellen(Datei)

                    ' The catch block in Energiepass_erstellen deletes the file on any error, so
                    ' finding it here means the writing ran through.
                    If File.Exists(Datei) = True Then
                        '------------------------------------------------------------------------------------------------------------------
                        Dim startInfo As New ProcessStartInfo(Datei)
                        startInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal

                        System.Diagnostics.Process.Start(startInfo)
                    Else
                        ' After a failed write the user first sees the exception text from
                        ' Energiepass_erstellen, then this message.
                        MessageBox.Show("Die Datei konnte nicht gefunden werden.",
                                        My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If

            ' Type 4 only saves the form data; no file is written or opened.
            Case 4
        End Select
    End Sub
    '----------------------------------------------------------------------------------------------------
    Public Sub Energiepass_erstellen(ByVal Datei As String)
        ' Loop counter over the primary energy factor table, converted with CInt for indexing.
        Dim i As Single

        ' Any exception shows its message and stops writing at that key. The method then removes
        ' the partly written file and returns normally.
        Try
            ' All keys go into the file named by Datei through this one Modul_INI instance, each
            ' Write call giving section, key and value.
            Dim TextINI As New Modul_INI(Datei)

            '------------------------------------------------------------------------------------------------------------------
            TextINI.Write("Evaluierung", "Typ_Applikation", "WG-Druck")
            TextINI.Write("Evaluierung", "Version_Druckapplikation", "3.2.7")
            TextINI.Write("Evaluierung", "Version_Interface", "3.2.5")
            TextINI.Write("Evaluierung", "Software", VB_Version.Programmname.ToString)
            TextINI.Write("Evaluierung", "EnEV", "2")

            '------------------------------------------------------------------------------------------------------------------
            TextINI.Write("Allgemeine_Angaben", "Erstellungsdatum", VB_Allgemein.Energieausweis.Ausstellungsdatum.ToShortDateString)
            TextINI.Write("Allgemeine_Angaben", "GueltigBis", VB_Allgemein.Energieausweis.Gueltig_bis.ToShortDateString)
            TextINI.Write("Allgemeine_Angaben", "Objekt_PLZ", VB_Allgemein.Projektadressen.Objekt_PLZ.ToString)
            TextINI.Write("Allgemeine_Angaben", "Objekt_Ort", VB_Allgemein.Projektadressen.Objekt_Ort.ToString)
            ' Street and house number are joined with one space into a single value; the same
            ' joining is used below for the issuer's name and postal code with town.
            TextINI.Write("Allgemeine_Angaben", "Objekt_Strasse", VB_Allgemein.Projektadressen.Objekt_Strasse.ToString & " " & VB_Allgemein.Projektadressen.Objekt_Hausnummer.ToString)
            TextINI.Write("Allgemeine_Angaben", "Objekt_Gebaeudeteil", VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil.ToString)
            TextINI.Write("Allgemeine_Angaben", "Aussteller_Firma", VB_Konstante.Firmendaten.Name_1.ToString)
            TextINI.Write("Allgemeine_Angaben", "Aussteller_Vorname_Name", VB_Konstante.Firmendaten.Name_2.ToString & " " & VB_Konstante.Firmendaten.Name_3.ToString)
            TextINI.Write("Allgemeine_Angaben", "Aussteller_Strasse_Nr", VB_Konstante.Firmendaten.Strasse.ToString)
            TextINI.Write("Allgemeine_Angaben", "Aussteller_PLZ_Ort", VB_Konstante.Firmendaten.PLZ.ToString & " " & VB_Konstante.Firmendaten.Ort.ToString)
            TextINI.Write("Allgemeine_Angaben", "DenaAusstellerNr", VB_Konstante.Firmendaten.dena.ToString)

            ' Building types 0 to 4 map to five labels. Any other value writes no Objekt_Typ key
            ' at all.
            Select Case VB_Allgemein.Wohnbau.Gebaeudetyp
                Case 0
                    TextINI.Write("Allgemeine_Angaben", "Objekt_Typ", Modul_Sprache.MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_1))
                Case 1
                    TextINI.Write("Allgemeine_Angaben", "Objekt_Typ", Modul_Sprache.MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_2))
                Case 2
                    TextINI.Write("Allgemeine_Angaben", "Objekt_Typ", Modul_Sprache.MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_3))
                Case 3
                    TextINI.Write("Allgemeine_Angaben", "Objekt_Typ", Modul_Sprache.MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_4))
                Case 4
                    TextINI.Write("Allgemeine_Angaben", "Objekt_Typ", Modul_Sprache.MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_5))
            End Select

            TextINI.Write("Allgemeine_Angaben", "Registriernummer", VB_Allgemein.Energieausweis.Registriernummer.ToString)
            TextINI.Write("Allgemeine_Angaben", "Baujahr_Gebaeude", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude.ToString)
            TextINI.Write("Allgemeine_Angaben", "Baujahr_Anlage", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage.ToString)
            ' Zero decimals with TriState.False for digit grouping gives plain integers without
            ' thousands separators. For example, 1234.6 is written as 1235. The number of dwelling
            ' units omits that argument, so its grouping follows the regional default.
            TextINI.Write("Allgemeine_Angaben", "AN", FormatNumber(VB_Allgemein.Wohnbau.ANutz, 0, , , TriState.False).ToString)
            TextINI.Write("Allgemeine_Angaben", "Wohnflaeche", FormatNumber(VB_Allgemein.Wohnbau.Wohnflaeche, 0, , , TriState.False).ToString)
            TextINI.Write("Allgemeine_Angaben", "Anzahl_Wohneinheiten", FormatNumber(VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten, 0).ToString)
            ' The certificate is always marked as demand based, never consumption based, and
            ' additional notes are always flagged.
            TextINI.Write("Allgemeine_Angaben", "Ermittlung_durch_Energiebedarf", "1")
            TextINI.Write("Allgemeine_Angaben", "Ermittlung_durch_Energieverbrauch", "0")
            TextINI.Write("Allgemeine_Angaben", "HinweiseZusatzInfos", "1")

            ' Exactly one reason flag is set to 1. Code 0 means Neubau, 1 means Modernisierung, 2
            ' means Vermietung and 3 means Sonstiges; note that codes 1 and 2 are not in key
            ' order. Aushang is always 0. Any other code writes none of these five keys.
            Select Case VB_Allgemein.Energieausweis.Randbedingung_Anlass
                Case 0
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Neubau", "1")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Vermietung", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Modernisierung", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Sonstiges", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Aushang", "0")
                Case 1
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Neubau", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Vermietung", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Modernisierung", "1")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Sonstiges", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Aushang", "0")
                Case 2
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Neubau", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Vermietung", "1")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Modernisierung", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Sonstiges", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Aushang", "0")
                Case 3
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Neubau", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Vermietung", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Modernisierung", "0")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Sonstiges", "1")
                    TextINI.Write("Allgemeine_Angaben", "Ausstellgrund_Aushang", "0")
                Case Else
            End Select

            ' Code 0 marks the owner as data source. Both 1 and -1 mark the issuer, so an
            ' unselected box that was stored as -1 ends up as issuer. Other values write neither
            ' key.
            Select Case VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung
                Case 0
                    TextINI.Write("Allgemeine_Angaben", "Datenerhebung_Eigentuemer", "1")
                    TextINI.Write("Allgemeine_Angaben", "Datenerhebung_Aussteller", "0")
                Case 1, -1
                    TextINI.Write("Allgemeine_Angaben", "Datenerhebung_Eigentuemer", "0")
                    TextINI.Write("Allgemeine_Angaben", "Datenerhebung_Aussteller", "1")
            End Select

            ' Output style, logo, photo and signature entries are always written as defaults: 0 or
            ' empty paths.
            TextINI.Write("Allgemeine_Angaben", "Aussteller_AusgabeArt", "0")
            TextINI.Write("Allgemeine_Angaben", "AusstellerLogo_Pfad", "")
            TextINI.Write("Allgemeine_Angaben", "GebaeudeFoto_Pfad", "")
            TextINI.Write("Allgemeine_Angaben", "AusstellerUnterschrift_Pfad", "")
            TextINI.Write("Allgemeine_Angaben", "Aussteller_AusgabeUnterschrift", "0")

            '------------------------------------------------------------------------------------------------------------------
            TextINI.Write("Bewertungsgroessen", "AVeVerhaeltnis", "0,1")
            TextINI.Write("Bewertungsgroessen", "qh", 1.ToString)
            TextINI.Write("Bewertungsgroessen", "qtw", 1.ToString)
            TextINI.Write("Bewertungsgroessen", "eP", 1.ToString)
            TextINI.Write("Bewertungsgroessen", "tHP", 1.ToString)
            TextINI.Write("Bewertungsgroessen", "Radio_Lueftung", 1.ToString)
            TextINI.Write("Bewertungsgroessen", "nLA", 1.ToString)
            TextINI.Write("Bewertungsgroessen", "Radio_Verfahren_Qh", 1.ToString)
            TextINI.Write("Bewertungsgroessen", "Radio_Verfahren_eP", 1.ToString)

            '------------------------------------------------------------------------------------------------------------------
            Select Case Ausdrucktyp
                Case 2
                    TextINI.Write("Energiebedarf", "Berechnungsverfahren", 1.ToString)
                Case 3
                    TextINI.Write("Energiebedarf", "Berechnungsverfahren", 2.ToString)
            End Select

            ' Demand and CO2 values are rounded to one decimal and HT values to two, without
            ' grouping. The decimal separator comes from the current culture.
            TextINI.Write("Energiebedarf", "qE", FormatNumber(VB_Allgemein.Bewertung.Q_f_vorh_Jahr, 1, , , TriState.False).ToString)
            TextINI.Write("Energiebedarf", "qP", FormatNumber(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 1, , , TriState.False).ToString)
            TextINI.Write("Energiebedarf", "qP_EnEV", FormatNumber(VB_Allgemein.Bewertung.Q_p_zul_Jahr, 1, , , TriState.False).ToString)

            TextINI.Write("Energiebedarf", "HT", FormatNumber(VB_Allgemein.Bewertung.HT_vorh, 2, , , TriState.False).ToString)
            TextINI.Write("Energiebedarf", "HT_EnEV", FormatNumber(VB_Allgemein.Bewertung.HT_zul, 2, , , TriState.False).ToString)
            TextINI.Write("Energiebedarf", "CO2", FormatNumber(VB_Allgemein.Bewertung.CO2_vorh_Jahr, 1, , , TriState.False).ToString)

            ' Each renewable energy checkbox in the shared structure becomes "1" when set and "0"
            ' otherwise.
            If VB_Allgemein.Energieausweis.Check_alternative_Energien = True Then
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Einsetzbarkeit", 1.ToString)
            Else
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Einsetzbarkeit", 0.ToString)
            End If

            If VB_Allgemein.Energieausweis.Check_Heizung = True Then
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Heizung", 1.ToString)
            Else
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Heizung", 0.ToString)
            End If

            If VB_Allgemein.Energieausweis.Check_Warmwasser = True Then
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Warmwasser", 1.ToString)
            Else
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Warmwasser", 0.ToString)
            End If

            If VB_Allgemein.Energieausweis.Check_Lueftung = True Then
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Lueftung", 1.ToString)
            Else
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Lueftung", 0.ToString)
            End If

            If VB_Allgemein.Energieausweis.Check_Kuehlung = True Then
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Kuehlung", 1.ToString)
            Else
                TextINI.Write("Energiebedarf", "ErneuerbareEnergien_Kuehlung", 0.ToString)
            End If

            ' Ventilation concepts 0 to 3 set exactly one of the four keys to 1: window, shaft,
            ' system without heat recovery or system with it. Any other value writes none of them.
            Select Case VB_Allgemein.Energieausweis.Lueftungskonzept
                Case 0
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_Fensterlueftung", 1.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_Schachtlueftung", 0.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageOhneWRG", 0.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageMitWRG", 0.ToString)
                Case 1
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_Fensterlueftung", 0.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_Schachtlueftung", 1.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageOhneWRG", 0.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageMitWRG", 0.ToString)
                Case 2
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_Fensterlueftung", 0.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_Schachtlueftung", 0.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageOhneWRG", 1.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageMitWRG", 0.ToString)
                Case 3
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_Fensterlueftung", 0.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_Schachtlueftung", 0.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageOhneWRG", 0.ToString)
                    TextINI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageMitWRG", 1.ToString)
            End Select

            ' n numbers the written carriers consecutively from 1, skipping those whose annual
            ' result is zero. The loop runs up to VB_Anzahl_Primaerenergiefaktoren inclusive, so
            ' the table needs that index plus one entries. For example, if only entries 0 and 2
            ' are nonzero, they become suffix _1 and _2.
            Dim n As Single = 1
            For i = 0 To VB_Anzahl_Primaerenergiefaktoren
                With VB_Konstante.Primaerenergiefaktor(CInt(i))
                    If .EE_HW_Ergebnis.Jahr <> 0 Then
                        Select Case Ausdrucktyp
                            Case 2
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Energietraeger_" & CStr(n), .Name.ToString)
                                ' Results are per square metre: type 2 divides by ANutz and type 3
                                ' by the net floor area of Wohnbau_18599. For example, 15000 / 150
                                ' gives 100.0. Auxiliary energy is the sum of the v and c results.
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Heizung_" & CStr(n), FormatNumber(.EE_HW_h_Ergebnis / VB_Allgemein.Wohnbau.ANutz, 1, , , TriState.False).ToString)
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Warmwasser_" & CStr(n), FormatNumber(.EE_HW_w_Ergebnis / VB_Allgemein.Wohnbau.ANutz, 1, , , TriState.False).ToString)
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Hilfsgeraete_" & CStr(n), FormatNumber((.EE_HW_v_Ergebnis + .EE_HW_c_Ergebnis) / VB_Allgemein.Wohnbau.ANutz, 1, , , TriState.False).ToString)
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Gesamt_" & CStr(n), FormatNumber(.EE_HW_Ergebnis.Jahr / VB_Allgemein.Wohnbau.ANutz, 1, , , TriState.False).ToString)

                            Case 3
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Energietraeger_" & CStr(n), .Name.ToString)
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Heizung_" & CStr(n), FormatNumber(.EE_HW_h_Ergebnis / VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche, 1, , , TriState.False).ToString)
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Warmwasser_" & CStr(n), FormatNumber(.EE_HW_w_Ergebnis / VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche, 1, , , TriState.False).ToString)
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Hilfsgeraete_" & CStr(n), FormatNumber((.EE_HW_v_Ergebnis + .EE_HW_c_Ergebnis) / VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche, 1, , , TriState.False).ToString)
                                TextINI.Write("Energiebedarf", "Endenergiebedarf_Gesamt_" & CStr(n), FormatNumber(.EE_HW_Ergebnis.Jahr / VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche, 1, , , TriState.False).ToString)
                        End Select

                        ' n advances for every nonzero carrier, independent of which type branch
                        ' ran.
                        n = n + 1
                    End If
                End With
            Next

            ' Both requirement flags must hold for the stricter requirement entries to be written;
            ' otherwise these keys are absent.
            If VB_Allgemein.EEWaermeG.Anforderung_6 And VB_Allgemein.EEWaermeG.Anforderung_6_1 Then
                TextINI.Write("Energiebedarf", "Verschaerft_15ProzentEingehalten", "1")
                ' The first value is the percentage by which the actual primary energy undercuts
                ' the limit. For qP 68 and limit 80, 100 - 68/80*100 gives 15.0. The next two give
                ' the limits reduced to 85 percent: 80 * 0.85 = 68.00, and an HT limit of 0.40
                ' gives 0.340.
                TextINI.Write("Energiebedarf", "Verschaerft_Anforderungswerte", FormatNumber(100 - VB_Allgemein.Bewertung.Q_p_vorh_Jahr / VB_Allgemein.Bewertung.Q_p_zul_Jahr * 100, 1, , , TriState.False))
                TextINI.Write("Energiebedarf", "Verschaerft_Anforderungswerte_qP", FormatNumber(VB_Allgemein.Bewertung.Q_p_zul_Jahr * 0.85, 2, , , TriState.False))
                TextINI.Write("Energiebedarf", "Verschaerft_Anforderungswerte_HT", FormatNumber(VB_Allgemein.Bewertung.HT_zul * 0.85, 3, , , TriState.False))
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            If File.Exists(Datei) = True Then
                Kill(Datei)
            End If
        End Try
    End Sub

End Class
