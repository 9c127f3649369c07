' Edits the energy-certificate settings held in VB_Allgemein.Energieausweis and exports the
' project's certificate data as a sectioned key/value file that an external print program opens.
' The constructor fills the combo boxes, whose item data equals their position, and sets the
' localised captions. Load then copies the shared settings into the controls, and Daten_speichern
' copies them back. OK saves and closes, while cancel only closes. The export button deletes any
' earlier temp file, has Energiepass_erstellen write a new one from the shared project, address,
' company and assessment data, and opens the result with the program registered for it, offering a
' download when that fails.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Public Class Form_Projekt_4108_WB_Drucken_EPass_2007
    Private Ausdrucktyp As Single

    ''' <summary>
    ''' Typ selects the window title: 2 and 3 each add a different bracketed building-standard
    ''' caption, and any other value keeps the title set in the designer. The combo lists built here
    ''' must exist before Load runs, because Load selects entries by their item data.
    ''' </summary>
    Public Sub New(ByVal Typ As Single)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Ausdrucktyp = Typ
        Select Case Typ

            Case 2
                Me.Text = MySprache(My.Settings.Beschriftung_Drucken) & " [" & MySprache(My.Settings.Beschriftung_Wohnbau_4108) & "]"
            Case 3
                Me.Text = MySprache(My.Settings.Beschriftung_Drucken) & " [" & MySprache(My.Settings.Beschriftung_Wohnbau_18599) & "]"
        End Select
        FormHintergrundFarbe(VB_Version.Optik, Me)
        GroupBoxStyle(VB_Version.Optik, Group_Energieausweis)

        ' Each entry's item data equals its position, so Randbedingung_Anlass values 0..3 map to
        ' these four captions in this order. Energiepass_erstellen relies on the same numbering
        ' when it sets the reason flags.
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
        SetItemData(Combo_Anlass, 0, 0)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_1))
        SetItemData(Combo_Anlass, 1, 1)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_2))
        SetItemData(Combo_Anlass, 2, 2)
        Combo_Anlass.Items.Add(MySprache(My.Settings.Beschriftung_Gebaeudetyp_3))
        SetItemData(Combo_Anlass, 3, 3)

        ' Cleared before filling so that the two entries sit at positions 0 and 1 with item data 0
        ' and 1.
        Combo_Datenerhebung.Items.Clear()
        Combo_Datenerhebung.Items.Add(MySprache(My.Settings.Beschriftung_Eigentuemer))
        SetItemData(Combo_Datenerhebung, 0, 0)
        Combo_Datenerhebung.Items.Add(MySprache(My.Settings.Beschriftung_Aussteller))
        SetItemData(Combo_Datenerhebung, 1, 1)

        ' Item data 0..3 here become the four one-hot ventilation keys written in
        ' Energiepass_erstellen, in the same order.
        Combo_Lueftungskonzept.Items.Clear()
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_1))
        SetItemData(Combo_Lueftungskonzept, 0, 0)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_2))
        SetItemData(Combo_Lueftungskonzept, 1, 1)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_3))
        SetItemData(Combo_Lueftungskonzept, 2, 2)
        Combo_Lueftungskonzept.Items.Add(MySprache(My.Settings.Beschriftung_Lueftungskonzept_4))
        SetItemData(Combo_Lueftungskonzept, 3, 3)

        Group_Energieausweis.Text = MySprache(My.Settings.Beschriftung_Energieausweis)
        Label_Anlass.Text = MySprache(My.Settings.Beschriftung_Anlass)
        Label_Datenerhebung.Text = MySprache(My.Settings.Beschriftung_Datenerhebung)
        Label_Ausstelldatum.Text = MySprache(My.Settings.Beschriftung_Ausstelldatum)
        Label_Gueltig_bis.Text = MySprache(My.Settings.Beschriftung_Gueltig_bis)
        Label_Lueftungskonzept.Text = MySprache(My.Settings.Beschriftung_Lueftungskonzept)
        Check_alternative_Energien.Text = MySprache(My.Settings.Beschriftung_Check_alternative_Energien)
        Label_alternative_Energien.Text = MySprache(My.Settings.Beschriftung_alternative_Energien)
        Check_Heizung.Text = MySprache(My.Settings.Beschriftung_Heizung)
        Check_Lueftung.Text = MySprache(My.Settings.Beschriftung_Lueftung)
        Check_Warmwasser.Text = MySprache(My.Settings.Beschriftung_Warmwasser)
        Check_Kuehlung.Text = MySprache(My.Settings.Beschriftung_Kuehlung)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
    End Sub

    ''' <summary>
    ''' Copies the shared certificate settings into the controls. Each loop selects the entry whose
    ''' item data equals the stored value. If none matches, that combo keeps its current selection,
    ''' and Daten_speichern later reads back whatever index that is.
    ''' </summary>
    Private Sub Form_Projekt_4108_WB_Drucken_EPass_2007_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Single

        For i = 0 To Combo_Anlass.Items.Count - 1
            If GetItemData(Combo_Anlass, i) = VB_Allgemein.Energieausweis.Randbedingung_Anlass Then Combo_Anlass.SelectedIndex = i
        Next i

        For i = 0 To Combo_Datenerhebung.Items.Count - 1
            If GetItemData(Combo_Datenerhebung, i) = VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung Then Combo_Datenerhebung.SelectedIndex = i
        Next i

        ' DateTimePicker.Value throws if the assigned date lies outside the picker's
        ' MinDate/MaxDate, so the stored dates must be within that range.
        DateAktuell.Value = VB_Allgemein.Energieausweis.Ausstellungsdatum
        DateGueltig.Value = VB_Allgemein.Energieausweis.Gueltig_bis

        For i = 0 To Combo_Lueftungskonzept.Items.Count - 1
            If GetItemData(Combo_Lueftungskonzept, i) = VB_Allgemein.Energieausweis.Lueftungskonzept Then Combo_Lueftungskonzept.SelectedIndex = i
        Next i

        Check_alternative_Energien.Checked = VB_Allgemein.Energieausweis.Check_alternative_Energien
        Check_Heizung.Checked = VB_Allgemein.Energieausweis.Check_Heizung
        Check_Lueftung.Checked = VB_Allgemein.Energieausweis.Check_Lueftung
        Check_Warmwasser.Checked = VB_Allgemein.Energieausweis.Check_Warmwasser
        Check_Kuehlung.Checked = VB_Allgemein.Energieausweis.Check_Kuehlung

    End Sub

    ''' <summary>
    ''' Closes without calling Daten_speichern, so edits made in the form never reach
    ''' VB_Allgemein.Energieausweis.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click

        Me.Close()

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        ' Writes the control values back before the form closes. After Close nothing in this class
        ' reads the controls again.
        Call Daten_speichern()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Does the reverse of Load and copies the control state into VB_Allgemein.Energieausweis. The
    ''' combo values are the item data of the selected index, which equals the index itself given
    ''' how the constructor filled them; for example, the third ventilation entry stores 2. With no
    ''' selection SelectedIndex is -1, and the stored value then depends on what GetItemData returns
    ''' for it.
    ''' </summary>
    Private Sub Daten_speichern()

        VB_Allgemein.Energieausweis.Randbedingung_Anlass = GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
        VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung = GetItemData(Combo_Datenerhebung, Combo_Datenerhebung.SelectedIndex)

        VB_Allgemein.Energieausweis.Ausstellungsdatum = DateAktuell.Value
        VB_Allgemein.Energieausweis.Gueltig_bis = DateGueltig.Value
        VB_Allgemein.Energieausweis.Lueftungskonzept = GetItemData(Combo_Lueftungskonzept, Combo_Lueftungskonzept.SelectedIndex)

        VB_Allgemein.Energieausweis.Check_alternative_Energien = Check_alternative_Energien.Checked
        VB_Allgemein.Energieausweis.Check_Heizung = Check_Heizung.Checked
        VB_Allgemein.Energieausweis.Check_Lueftung = Check_Lueftung.Checked
        VB_Allgemein.Energieausweis.Check_Warmwasser = Check_Warmwasser.Checked
        VB_Allgemein.Energieausweis.Check_Kuehlung = Check_Kuehlung.Checked

    End Sub

    ''' <summary>
    ''' Produces the export file and hands it to the program registered for its extension. For demo
    ''' registrations the handler stops here with a warning and writes nothing.
    ''' </summary>
    Private Sub Button_Energieausweis_erzeugen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Energieausweis_erzeugen.Click
        If VB_Version.Registrierung.Demo Then
            MessageBox.Show("Mit der Demoversion können Sie keinen Energieausweis erstellen.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim Datei As String

            ' The path is fixed under the temp data folder, so every export overwrites the same
            ' file.
            Datei = VB_Version.DatenPfadTemp & "\temp\Energiepass.depa"

            ' The old file is removed first so that the existence check after
            ' Energiepass_erstellen reflects only this run. That method also deletes its own
            ' partial output on error, so a missing file afterwards means the export failed.
            If System.IO.File.Exists(Datei) Then
                Kill(Datei)
            End If

            Call Energiepass_erstellen(Datei)

            If System.IO.File.Exists(Datei) Then
                Try
                    ' Starting a process from a document path opens it with whatever application
                    ' is associated with the file's extension. Any exception here is taken to mean
                    ' that no such application is installed.
                    Dim psi As New ProcessStartInfo(Datei)

                    psi.WindowStyle = ProcessWindowStyle.Normal
                    Process.Start(psi)
                Catch
                    Dim Antwort As Windows.Forms.DialogResult

                    Antwort = MessageBox.Show("Das Dokument konnte nicht geöffnet werden. Das dena Drucktool ist auf ihrem Computer nicht installiert. Wollen Sie das Drucktool jetzt downloaden?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    ' On Yes, the download address is passed to the shell, which normally opens it
                    ' in the default browser. On No, the handler just returns.
                    If Antwort = Windows.Forms.DialogResult.Yes Then
                        Try
                            Dim psi2 As New ProcessStartInfo("http://www.download.enev.net/Dena_DA.exe")

                            Process.Start(psi2)
                        Catch ex As Exception
                            MessageBox.Show("Der Download konnte nicht gefunden werden. (http://www.download.enev.net/Dena_DA.exe)", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        Exit Sub
                    End If
                End Try
            Else
                ' Reached when Energiepass_erstellen failed and removed the file, or never created
                ' it.
                MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the certificate data through Modul_INI as the sections Evaluierung,
    ''' Allgemeine_Angaben, Bewertungsgroessen and Energiebedarf, with one Write(section, key,
    ''' value) call per entry. It first calls Daten_speichern, so the form's current control values
    ''' are used even if OK was never pressed; the form must therefore be constructed before this is
    ''' called. Flags are written as the strings 1 and 0.
    ''' </summary>
    Public Sub Energiepass_erstellen(ByVal Datei As String)

        Dim Energietraeger, Nummer As Single
        Dim INI As Modul_INI

        Try

            Call Daten_speichern()

            INI = New Modul_INI(Datei)

            ' Apart from the program name, the Evaluierung entries are fixed strings.
            INI.Write("Evaluierung", "Typ_Applikation", "WG-Druck")
            INI.Write("Evaluierung", "Version_Druckapplikation", "3.2.7")
            INI.Write("Evaluierung", "Version_Interface", "3.2.5")
            INI.Write("Evaluierung", "Software", VB_Version.Programmname.ToString)
            INI.Write("Evaluierung", "EnEV", "1")

            ' ToShortDateString follows the current culture, so the date format in the file
            ' changes with the machine's regional settings.
            INI.Write("Allgemeine_Angaben", "Erstellungsdatum", VB_Allgemein.Energieausweis.Ausstellungsdatum.ToShortDateString)
            INI.Write("Allgemeine_Angaben", "GueltigBis", VB_Allgemein.Energieausweis.Gueltig_bis.ToShortDateString)
            INI.Write("Allgemeine_Angaben", "Objekt_PLZ", VB_Allgemein.Projektadressen.Objekt_PLZ.ToString)
            INI.Write("Allgemeine_Angaben", "Objekt_Ort", VB_Allgemein.Projektadressen.Objekt_Ort.ToString)
            ' Street and house number are joined with one space into a single key. The issuer's
            ' names and postcode/town are joined the same way below.
            INI.Write("Allgemeine_Angaben", "Objekt_Strasse", VB_Allgemein.Projektadressen.Objekt_Strasse.ToString & " " & VB_Allgemein.Projektadressen.Objekt_Hausnummer.ToString)
            INI.Write("Allgemeine_Angaben", "Objekt_Gebaeudeteil", VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil.ToString)
            INI.Write("Allgemeine_Angaben", "Aussteller_Firma", VB_Konstante.Firmendaten.Name_1.ToString)
            INI.Write("Allgemeine_Angaben", "Aussteller_Vorname_Name", VB_Konstante.Firmendaten.Name_2.ToString & " " & VB_Konstante.Firmendaten.Name_3.ToString)
            INI.Write("Allgemeine_Angaben", "Aussteller_Strasse_Nr", VB_Konstante.Firmendaten.Strasse.ToString)
            INI.Write("Allgemeine_Angaben", "Aussteller_PLZ_Ort", VB_Konstante.Firmendaten.PLZ.ToString & " " & VB_Konstante.Firmendaten.Ort.ToString)
            INI.Write("Allgemeine_Angaben", "DenaAusstellerNr", VB_Konstante.Firmendaten.dena.ToString)

            ' Gebaeudetyp values 0..4 each pick one of five captions. Any other value writes no
            ' Objekt_Typ key at all.
            Select Case VB_Allgemein.Wohnbau.Gebaeudetyp
                Case 0
                    INI.Write("Allgemeine_Angaben", "Objekt_Typ", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_1))
                Case 1
                    INI.Write("Allgemeine_Angaben", "Objekt_Typ", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_2))
                Case 2
                    INI.Write("Allgemeine_Angaben", "Objekt_Typ", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_3))
                Case 3
                    INI.Write("Allgemeine_Angaben", "Objekt_Typ", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_4))
                Case 4
                    INI.Write("Allgemeine_Angaben", "Objekt_Typ", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_5))
            End Select

            INI.Write("Allgemeine_Angaben", "Registriernummer", VB_Allgemein.Energieausweis.Registriernummer.ToString)
            INI.Write("Allgemeine_Angaben", "Baujahr_Gebaeude", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude.ToString)
            INI.Write("Allgemeine_Angaben", "Baujahr_Anlage", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage.ToString)
            ' Rounded to a whole number without digit grouping; for example, 1234.6 becomes 1235.
            ' Anzahl_Wohneinheiten below passes no grouping argument, so the default grouping
            ' setting applies to it.
            INI.Write("Allgemeine_Angaben", "AN", FormatNumber(VB_Allgemein.Wohnbau.ANutz, 0, , , TriState.False).ToString)
            INI.Write("Allgemeine_Angaben", "Wohnflaeche", FormatNumber(VB_Allgemein.Wohnbau.Wohnflaeche, 0, , , TriState.False).ToString)
            INI.Write("Allgemeine_Angaben", "Anzahl_Wohneinheiten", FormatNumber(VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten, 0).ToString)

            ' A demand-based determination is always declared, and the consumption-based flag is
            ' always 0.
            INI.Write("Allgemeine_Angaben", "Ermittlung_durch_Energiebedarf", "1")
            INI.Write("Allgemeine_Angaben", "Ermittlung_durch_Energieverbrauch", "0")
            INI.Write("Allgemeine_Angaben", "HinweiseZusatzInfos", "1")

            ' For Anlass 0..3, exactly one reason flag is set. Item 1 maps to Modernisierung and
            ' item 2 to Vermietung, so Anlass 2, for example, writes Vermietung=1. Aushang is 0 in
            ' every case, and any other value writes none of the five keys.
            Select Case VB_Allgemein.Energieausweis.Randbedingung_Anlass
                Case 0
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Neubau", "1")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Vermietung", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Modernisierung", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Sonstiges", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Aushang", "0")
                Case 1
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Neubau", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Vermietung", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Modernisierung", "1")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Sonstiges", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Aushang", "0")
                Case 2
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Neubau", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Vermietung", "1")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Modernisierung", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Sonstiges", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Aushang", "0")
                Case 3
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Neubau", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Vermietung", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Modernisierung", "0")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Sonstiges", "1")
                    INI.Write("Allgemeine_Angaben", "Ausstellgrund_Aushang", "0")
                Case Else

            End Select

            ' A stored -1 is handled like 1, so an unset collection choice is reported as
            ' collected by the issuer. Any other value writes neither key.
            Select Case VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung
                Case 0
                    INI.Write("Allgemeine_Angaben", "Datenerhebung_Eigentuemer", "1")
                    INI.Write("Allgemeine_Angaben", "Datenerhebung_Aussteller", "0")
                Case 1, -1
                    INI.Write("Allgemeine_Angaben", "Datenerhebung_Eigentuemer", "0")
                    INI.Write("Allgemeine_Angaben", "Datenerhebung_Aussteller", "1")
            End Select

            INI.Write("Allgemeine_Angaben", "Aussteller_AusgabeArt", "0")
            INI.Write("Allgemeine_Angaben", "AusstellerLogo_Pfad", "")
            INI.Write("Allgemeine_Angaben", "GebaeudeFoto_Pfad", "")
            INI.Write("Allgemeine_Angaben", "AusstellerUnterschrift_Pfad", "")
            INI.Write("Allgemeine_Angaben", "Aussteller_AusgabeUnterschrift", "0")

            ' These Bewertungsgroessen entries are constants written for every project and are not
            ' taken from the calculation. The ratio is written with a comma as decimal separator
            ' whatever the current culture.
            INI.Write("Bewertungsgroessen", "AVeVerhaeltnis", "0,1")
            INI.Write("Bewertungsgroessen", "qh", 1.ToString)
            INI.Write("Bewertungsgroessen", "qtw", 1.ToString)
            INI.Write("Bewertungsgroessen", "eP", 1.ToString)
            INI.Write("Bewertungsgroessen", "tHP", 1.ToString)
            INI.Write("Bewertungsgroessen", "Radio_Lueftung", 1.ToString)
            INI.Write("Bewertungsgroessen", "nLA", 1.ToString)
            INI.Write("Bewertungsgroessen", "Radio_Verfahren_Qh", 1.ToString)
            INI.Write("Bewertungsgroessen", "Radio_Verfahren_eP", 1.ToString)

            ' Demand and CO2 values are rounded to one decimal and the HT values to two, without
            ' grouping. The decimal separator comes from the current culture.
            INI.Write("Energiebedarf", "qE", FormatNumber(VB_Allgemein.Bewertung.Q_f_vorh_Jahr, 1, , , TriState.False).ToString)
            INI.Write("Energiebedarf", "qP", FormatNumber(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 1, , , TriState.False).ToString)
            INI.Write("Energiebedarf", "qP_EnEV", FormatNumber(VB_Allgemein.Bewertung.Q_p_zul_Jahr, 1, , , TriState.False).ToString)
            INI.Write("Energiebedarf", "HT", FormatNumber(VB_Allgemein.Bewertung.HT_vorh, 2, , , TriState.False).ToString)
            INI.Write("Energiebedarf", "HT_EnEV", FormatNumber(VB_Allgemein.Bewertung.HT_zul, 2, , , TriState.False).ToString)
            INI.Write("Energiebedarf", "CO2", FormatNumber(VB_Allgemein.Bewertung.CO2_vorh_Jahr, 1, , , TriState.False).ToString)

            ' Each of the five check boxes saved by Daten_speichern becomes a key written as 1
            ' when checked and 0 otherwise.
            If VB_Allgemein.Energieausweis.Check_alternative_Energien Then
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Einsetzbarkeit", 1.ToString)
            Else
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Einsetzbarkeit", 0.ToString)
            End If

            If VB_Allgemein.Energieausweis.Check_Heizung Then
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Heizung", 1.ToString)
            Else
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Heizung", 0.ToString)
            End If

            If VB_Allgemein.Energieausweis.Check_Warmwasser Then
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Warmwasser", 1.ToString)
            Else
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Warmwasser", 0.ToString)
            End If

            If VB_Allgemein.Energieausweis.Check_Lueftung Then
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Lueftung", 1.ToString)
            Else
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Lueftung", 0.ToString)
            End If

            If VB_Allgemein.Energieausweis.Check_Kuehlung Then
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Kuehlung", 1.ToString)
            Else
                INI.Write("Energiebedarf", "ErneuerbareEnergien_Kuehlung", 0.ToString)
            End If

            ' One-hot encoding of the ventilation choice 0..3 in the combo's order. Any other
            ' value writes none of the four keys.
            Select Case VB_Allgemein.Energieausweis.Lueftungskonzept
                Case 0
                    INI.Write("Energiebedarf", "Lueftungskonzept_Fensterlueftung", 1.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_Schachtlueftung", 0.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageOhneWRG", 0.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageMitWRG", 0.ToString)
                Case 1
                    INI.Write("Energiebedarf", "Lueftungskonzept_Fensterlueftung", 0.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_Schachtlueftung", 1.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageOhneWRG", 0.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageMitWRG", 0.ToString)
                Case 2
                    INI.Write("Energiebedarf", "Lueftungskonzept_Fensterlueftung", 0.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_Schachtlueftung", 0.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageOhneWRG", 1.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageMitWRG", 0.ToString)
                Case 3
                    INI.Write("Energiebedarf", "Lueftungskonzept_Fensterlueftung", 0.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_Schachtlueftung", 0.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageOhneWRG", 0.ToString)
                    INI.Write("Energiebedarf", "Lueftungskonzept_LueftungsanlageMitWRG", 1.ToString)
            End Select

            Nummer = 1
            ' The loop runs from 0 to VB_Anzahl_Primaerenergiefaktoren inclusive. Nummer numbers
            ' only the written energy carriers, counting up from 1 with no gaps. If carriers 0 and
            ' 2 have a nonzero annual total, they become keys _1 and _2.
            For Energietraeger = 0 To VB_Anzahl_Primaerenergiefaktoren
                ' For each written carrier, the values are given per unit of ANutz and rounded to
                ' one decimal; for example, a heating result of 12000 with ANutz 150 gives 80.0.
                ' The auxiliary figure is the sum of the v and c results divided by ANutz.
                With VB_Konstante.Primaerenergiefaktor(Energietraeger)
                    If Not .EE_HW_Ergebnis.Jahr = 0 Then
                        INI.Write("Energiebedarf", "Endenergiebedarf_Energietraeger_" & Nummer, .Name.ToString)
                        INI.Write("Energiebedarf", "Endenergiebedarf_Heizung_" & Nummer, FormatNumber(.EE_HW_h_Ergebnis / VB_Allgemein.Wohnbau.ANutz, 1, , , TriState.False).ToString)
                        INI.Write("Energiebedarf", "Endenergiebedarf_Warmwasser_" & Nummer, FormatNumber(.EE_HW_w_Ergebnis / VB_Allgemein.Wohnbau.ANutz, 1, , , TriState.False).ToString)
                        INI.Write("Energiebedarf", "Endenergiebedarf_Hilfsgeraete_" & Nummer, FormatNumber((.EE_HW_v_Ergebnis + .EE_HW_c_Ergebnis) / VB_Allgemein.Wohnbau.ANutz, 1, , , TriState.False).ToString)
                        INI.Write("Energiebedarf", "Endenergiebedarf_Gesamt_" & Nummer, FormatNumber(.EE_HW_Ergebnis.Jahr / VB_Allgemein.Wohnbau.ANutz, 1, , , TriState.False).ToString)
                        Nummer = Nummer + 1
                    End If
                End With
            Next
        Catch ex As Exception
            ' Errors are shown here and not passed on. The partly written file is removed, so the
            ' caller notices them through the file check.
            MsgBox(ex.Message)
            If System.IO.File.Exists(Datei) Then
                Kill(Datei)
            End If
            Exit Sub
        End Try

    End Sub

End Class
