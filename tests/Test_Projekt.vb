Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports DLL_Structure.Class_Structure
Imports Start

''' <summary>
''' The project jobs of the running program, each started from its toolbar key in the main window:
''' what is typed into a screen is kept, saved and shown again.
''' </summary>
<Collection("Programm")>
Public Class Test_Projekt

    ''' <summary>
    ''' With "No" queued, the message box that Menue_Neu raises is declined and the project
    ''' survives; with "Yes" it is cleared. The cleared project also has no file name, so plain Save
    ''' is disabled.
    ''' </summary>
    <Fact>
    Public Sub Neu_leert_das_Projekt_nur_nach_Zustimmung()
        ' The helper writes Daten.dat for edition 91 with a company name and clicks the demo
        ' button. Every global checked below therefore starts from the state that the demo start
        ' leaves.
        Using P As New Laufendes_Programm(91)
            VB_Allgemein.Projektadressen.Bauvorhaben = "Neubau EFH"
            VB_BT_Wand(1).Bezeichnung = "Außenwand Süd"

            P.Antworten.Enqueue("No")
            P.Werkzeug("Menue_Neu")
            Assert.Equal("Neubau EFH", VB_Allgemein.Projektadressen.Bauvorhaben)

            P.Antworten.Enqueue("Yes")
            P.Werkzeug("Menue_Neu")
            Assert.Equal("", VB_Allgemein.Projektadressen.Bauvorhaben)
            Assert.Equal("", VB_BT_Wand(1).Bezeichnung)
            Assert.Equal("", VB_Allgemein.Dateiname)
            Assert.False(P.Werkzeug_aktiv("Menue_Daten_Speichern"))
        End Using
    End Sub

    <Fact>
    Public Sub Projekt_speichern_laden_und_zuletzt_geoeffnete_Datei()
        ' A fresh folder named by a GUID keeps these files apart from any other run. The Finally
        ' block deletes the folder with everything in it.
        Dim Ordner = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(Ordner)
        Dim Datei = Path.Combine(Ordner, "Haus Süd.WB1")
        Try
            Dim Ergebnis As Single
            Using P As New Laufendes_Programm(91)
                ' The description is typed into the dialog and committed with OK. The load
                ' assertions further down then prove that these fields went through the saved
                ' file.
                P.Werkzeug("Menue_Projektbeschreibung_4108")
                Dim Pb = P.Fenster(Of Form_Allgemeines_Projektbeschreibung)()
                P.Eingeben(Pb, "Text_Bezeichnung=Haus Süd", "Text_Bauvorhaben=Neubau EFH", "Text_Gebaeudeteil=Gesamtgebäude",
                           "Text_PLZ=80331", "Text_Ort=München", "Text_Strasse=Lindenweg")
                P.Klick(Pb, "Button_OK")
                ' Component data is set straight on the globals rather than through their windows,
                ' so saving and loading them is checked without any dialog.
                With VB_BT_Wand(1) : .Bezeichnung = "Außenwand Süd" : .Aktiv = True : .Flaeche = 42.5F : .UWert = 0.24F : End With
                With VB_BT_Fenster(1) : .Bezeichnung = "Fenster Süd" : .Aktiv = True : .Fensterbreite = 1.5F : .Fensterhoehe = 1.25F : .Fensteranzahl = 3 : End With
                VB_Allgemein.Wohnbau.Lueftung(0).q_l_Detail_Bezeichnung = "Abluft Bad"
                ' HT_vorh is recomputed from the current inputs and kept. After a load, the value
                ' must come out the same, which shows that every input it depends on was restored.
                Alles_Berechnen()
                Ergebnis = VB_Allgemein.Wohnbau_18599.HT_vorh

                ' The path is queued before the click. The timer then types it into the file
                ' dialog that Save As opens and presses Save.
                P.Antworten.Enqueue(Datei)
                P.Werkzeug("Menue_Daten_Speichern_unter")
                Assert.True(File.Exists(Datei))
                Assert.Equal(Datei, VB_Allgemein.Dateiname)
                Assert.True(P.Werkzeug_aktiv("Menue_Daten_Speichern"))

                ' Plain save writes the change into the same file.
                VB_BT_Wand(1).Flaeche = 40.0F
                ' Plain Save writes the changed area without a dialog, because a file name is
                ' already known. The recomputation keeps the reference result in step with 40 m².
                P.Werkzeug("Menue_Daten_Speichern")
                Alles_Berechnen()
                Ergebnis = VB_Allgemein.Wohnbau_18599.HT_vorh

                ' "Yes" confirms clearing the project, so the load below starts from empty data
                ' rather than from values still in memory.
                P.Antworten.Enqueue("Yes")
                P.Werkzeug("Menue_Neu")
                Assert.Equal("", VB_BT_Wand(1).Bezeichnung)

                ' The same queued path answers the Open dialog of the load command.
                P.Antworten.Enqueue(Datei)
                P.Werkzeug("Menue_Daten_Laden")
                Assert.Equal("Neubau EFH", VB_Allgemein.Projektadressen.Bauvorhaben)
                Assert.Equal("München", VB_Allgemein.Projektadressen.Objekt_Ort)
                Assert.Equal(40.0F, VB_BT_Wand(1).Flaeche)
                Assert.Equal(3.0F, VB_BT_Fenster(1).Fensteranzahl)
                Assert.Equal(Ergebnis, VB_Allgemein.Wohnbau_18599.HT_vorh)
                Assert.Equal("Abluft Bad", VB_Allgemein.Wohnbau.Lueftung(0).q_l_Detail_Bezeichnung)
                ' The window caption carries the loaded path.
                Assert.Contains(Datei, P.F.Text)

                ' Where the regional settings write a decimal point, a saved file reads the same.
                Dim Kultur = Threading.Thread.CurrentThread.CurrentCulture
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                Try
                    Daten_Speichern_Neu(Path.Combine(Ordner, "Punkt.WB1"))
                    ' The width is zeroed between save and load. The assertion after the block can
                    ' then only pass if loading read 1.5 back from the file.
                    VB_BT_Fenster(1).Fensterbreite = 0
                    Daten_Laden_Neu(Path.Combine(Ordner, "Punkt.WB1"))
                Finally
                    Threading.Thread.CurrentThread.CurrentCulture = Kultur
                End Try
                Assert.Equal(1.5F, VB_BT_Fenster(1).Fensterbreite)

                ' Shares saved where German settings write a decimal point read the same where they write a comma.
                With VB_Heizung(1) : .Bezeichnung = "Kessel" : .EE2024_Energietraeger_Anteil_Waermeerzeuger = 0.5F : End With
                With VB_Warmwasser(1) : .Bezeichnung = "Speicher" : .EE2024_Energietraeger_Anteil_Waermeerzeuger = 0.5F : End With
                With VB_Zonen(1) : .Bezeichnung = "Wohnen" : .Heizung_Anteil(0) = 62.5F : End With
                VB_Einzonengebaeude.Heizung_Anteil(0) = 62.5F
                VB_Wohnbau_18599.Heizung_Anteil(0) = 62.5F
                VB_Allgemein.Wohnbau.Be_Entlueftung_Anteil = 0.5F
                ' Only the separators of a copy of de-DE are swapped: decimal point and comma
                ' grouping. The file is then written under that format and read under the standard
                ' de-DE format, where the comma is the decimal sign. For example, 62.5 must come
                ' back as 62.5 and not as 625.
                Dim Punkt = CType(New Globalization.CultureInfo("de-DE").Clone(), Globalization.CultureInfo)
                Punkt.NumberFormat.NumberDecimalSeparator = "." : Punkt.NumberFormat.NumberGroupSeparator = ","
                Try
                    Threading.Thread.CurrentThread.CurrentCulture = Punkt
                    Daten_Speichern_Neu(Path.Combine(Ordner, "Punkt_de.WB1"))
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                    Daten_Laden_Neu(Path.Combine(Ordner, "Punkt_de.WB1"))
                Finally
                    Threading.Thread.CurrentThread.CurrentCulture = Kultur
                End Try
                ' Both arrays are compared element by element, so a single field misread under the
                ' other separator fails the assertion.
                Assert.Equal({0.5F, 0.5F, 0.5F}, {VB_Heizung(1).EE2024_Energietraeger_Anteil_Waermeerzeuger, VB_Warmwasser(1).EE2024_Energietraeger_Anteil_Waermeerzeuger, VB_Allgemein.Wohnbau.Be_Entlueftung_Anteil})
                Assert.Equal({62.5F, 62.5F, 62.5F}, {VB_Zonen(1).Heizung_Anteil(0), VB_Einzonengebaeude.Heizung_Anteil(0), VB_Wohnbau_18599.Heizung_Anteil(0)})
            End Using

            ' A fresh program lists the file first among the recent files and opens it from there.
            Using P As New Laufendes_Programm(91, Datendatei_schreiben:=False)
                Assert.Equal("", VB_Allgemein.Projektadressen.Bauvorhaben)
                ' Beschriftung reads the menu text of the first recent-file entry, which is the
                ' full path saved above.
                Assert.Equal(Datei, P.Beschriftung("Eintrag_Geladene_Dateien_1"))
                ' "Yes" is queued for the message box that opening from the recent-file entry
                ' raises.
                P.Antworten.Enqueue("Yes")
                P.Werkzeug("Eintrag_Geladene_Dateien_1")
                Assert.Equal("Außenwand Süd", VB_BT_Wand(1).Bezeichnung)
                Assert.Equal("Fenster Süd", VB_BT_Fenster(1).Bezeichnung)
                Assert.Equal(Ergebnis, VB_Allgemein.Wohnbau_18599.HT_vorh)

                ' A recent file of another edition is not loaded, and Save has no file to write the reset project over.
                File.WriteAllText(Datei, "<Projekt><Version><VS-00-00-00-01-x>Andere</VS-00-00-00-01-x></Version></Projekt>")
                P.Antworten.Enqueue("Yes")
                P.Werkzeug("Eintrag_Geladene_Dateien_1")
                Assert.Equal("", VB_Allgemein.Dateiname)
                Assert.False(P.Werkzeug_aktiv("Menue_Daten_Speichern"))
            End Using
        Finally
            ' Deleting recursively also removes the extra files written under the two cultures.
            Directory.Delete(Ordner, True)
        End Try
    End Sub

    <Fact>
    Public Sub Firmendaten_bleiben_fuer_den_naechsten_Start()
        ' An empty Firma writes an empty Name_1. This makes the company window open by itself
        ' during the start, before the demo button is clicked.
        Using P As New Laufendes_Programm(91, Firma:="")
            ' With no company name the window opens by itself at the start.
            Dim Fi = P.Fenster(Of Form_Allgemeines_Firmendaten)()
            Assert.NotNull(Fi)
            ' OK with empty fields only shows a message, and the window stays open.
            ' Meldungen.Last() holds that message's title and text.
            P.Klick(Fi, "Button_OK")
            Assert.Contains("nicht vollständig", P.Meldungen.Last())
            Assert.False(Fi.IsDisposed)
            P.Eingeben(Fi, "Text_Name_1=Planungsbüro Süd", "Text_Name_2=Anna", "Text_Name_3=Müller", "Text_Strasse=Hauptstraße 5",
                       "Text_PLZ=80331", "Text_Ort=München", "Text_Zugangskennung=am-01", "Text_Passwort=geheim")
            ' Once the fields are filled, OK accepts them and closes the window. IsDisposed is how
            ' the helper tells that the window was closed.
            P.Klick(Fi, "Button_OK")
            Assert.True(Fi.IsDisposed)
        End Using
        ' This start keeps Daten.dat as the first run left it. The company window staying shut and
        ' the stored values reappearing show that the data was kept between starts.
        Using P As New Laufendes_Programm(91, Datendatei_schreiben:=False)
            Assert.Null(P.Fenster(Of Form_Allgemeines_Firmendaten)())
            P.Werkzeug("Menue_Firmendaten")
            Dim Fi = P.Fenster(Of Form_Allgemeines_Firmendaten)()
            Assert.Equal("Planungsbüro Süd", Laufendes_Programm.Feld(Fi, "Text_Name_1").Text)
            Assert.Equal("Hauptstraße 5", Laufendes_Programm.Feld(Fi, "Text_Strasse").Text)
            Assert.Equal("München", Laufendes_Programm.Feld(Fi, "Text_Ort").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Projektbeschreibung_verlangt_Bauvorhaben_und_zeigt_die_Eingaben_wieder()
        ' Edition 90 is started. The description is opened from the 18599 menu key.
        Using P As New Laufendes_Programm(90)
            P.Werkzeug("Menue_Projektbeschreibung_18599")
            Dim Pb = P.Fenster(Of Form_Allgemeines_Projektbeschreibung)()
            P.Eingeben(Pb, "Text_Gebaeudeteil=Bürotrakt", "Text_PLZ=10115", "Text_Ort=Berlin", "Text_Strasse=Torstraße")
            ' OK without Bauvorhaben raises a message naming that field and stores nothing. Even
            ' Objekt_Ort, which was typed, stays empty.
            P.Klick(Pb, "Button_OK")
            Assert.Contains("Bauvorhaben", P.Meldungen.Last())
            Assert.Equal("", VB_Allgemein.Projektadressen.Objekt_Ort)

            ' Only the missing field is added. The second OK then stores it together with the
            ' values typed before the refused click.
            P.Eingeben(Pb, "Text_Bauvorhaben=Verwaltungsbau")
            P.Klick(Pb, "Button_OK")
            Assert.Equal("Verwaltungsbau", VB_Allgemein.Projektadressen.Bauvorhaben)
            Assert.Equal("Bürotrakt", VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil)

            ' The reopened dialog is filled from the stored address, so place and street reappear.
            P.Werkzeug("Menue_Projektbeschreibung_18599")
            Pb = P.Fenster(Of Form_Allgemeines_Projektbeschreibung)()
            Assert.Equal("Berlin", Laufendes_Programm.Feld(Pb, "Text_Ort").Text)
            Assert.Equal("Torstraße", Laufendes_Programm.Feld(Pb, "Text_Strasse").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Vorbemerkung_wird_nur_mit_Speichern_uebernommen()
        Using P As New Laufendes_Programm(91)
            P.Werkzeug("Menue_Vorbemerkung_4108")
            Dim Vb = P.Fenster(Of Form_Allgemeines_Vorbemerkung)()
            ' Text typed and then cancelled must not reach the global. Concatenating an empty
            ' string turns a Nothing value into an empty string for DoesNotContain.
            Laufendes_Programm.Feld(Vb, "TextBox_Vorbemerkung").Text = "Entwurf"
            P.Klick(Vb, "Button_Abbrechen")
            Assert.DoesNotContain("Entwurf", VB_Allgemein.Vorbemerkung & "")

            P.Werkzeug("Menue_Vorbemerkung_4108")
            Vb = P.Fenster(Of Form_Allgemeines_Vorbemerkung)()
            Laufendes_Programm.Feld(Vb, "TextBox_Vorbemerkung").Text = "Die Berechnung folgt den Plänen vom März."
            CType(Laufendes_Programm.Feld(Vb, "CheckAusdruck"), CheckBox).Checked = True
            ' OK stores the remark as RTF, which is why the assertion checks the "{\rtf" start,
            ' and it stores the print flag as well.
            P.Klick(Vb, "Button_OK")
            Assert.StartsWith("{\rtf", VB_Allgemein.Vorbemerkung)
            Assert.True(VB_Allgemein.Vorbemerkung_Ausdruck)

            P.Werkzeug("Menue_Vorbemerkung_4108")
            Vb = P.Fenster(Of Form_Allgemeines_Vorbemerkung)()
            ' The reopened box shows the plain text again. Trailing whitespace is dropped before
            ' the comparison.
            Assert.Equal("Die Berechnung folgt den Plänen vom März.", Laufendes_Programm.Feld(Vb, "TextBox_Vorbemerkung").Text.TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub Rahmen_Datenbank_listet_aendert_und_speichert()
        ' Rahmen.xml in the program folder is changed by this run. Its bytes are kept here and
        ' written back in Finally, so the data file ends as it began.
        Dim Datei = Path.Combine(My.Application.Info.DirectoryPath, "Daten", "Rahmen.xml")
        Dim Vorher = File.ReadAllBytes(Datei)
        Try
            Using P As New Laufendes_Programm(91)
                P.Werkzeug("Menue_DB_Rahmen")
                Dim Fm = P.Fenster(Of Form_Allgemeines_Rahmen)()
                Dim Liste = CType(Laufendes_Programm.Feld(Fm, "ListView_Rahmen_Faktor"), ListView)
                ' The list holds one row more than VB_Anzahl_Rahmen. Row i shows Rahmen(i), as the
                ' name check on row 1 confirms.
                Assert.Equal(CInt(VB_Anzahl_Rahmen) + 1, Liste.Items.Count)
                Assert.Equal(VB_Konstante.Rahmen(1).Name, Liste.Items(1).Text)

                ' Selecting a row and waiting lets the form's selection handling fill Text_UWert
                ' with that frame's value.
                Liste.Items(1).Selected = True
                P.Warten(100)
                Dim UWert = Laufendes_Programm.Feld(Fm, "Text_UWert")
                Assert.Equal(CStr(VB_Konstante.Rahmen(1).UWert), UWert.Text)
                ' "1,3" is typed for frame 1 and then the selection moves on. The later check that
                ' Rahmen(1) holds 1.3 shows that the edit is taken when the row changes, not only
                ' on OK.
                UWert.Text = "1,3"
                Liste.Items(2).Selected = True
                P.Warten(100)
                ' The shown frame's edit goes into the saved standard too.
                UWert.Text = "1,6"
                ' Button_Standard writes the database file. The frame-2 edit is still shown and
                ' unmoved at that point, yet it is saved too.
                P.Klick(Fm, "Button_Standard")
                P.Klick(Fm, "Button_OK")
                Assert.Equal(1.3F, VB_Konstante.Rahmen(1).UWert)
            End Using
            ' The value is zeroed before reloading, so 1.3 and 1.6 after Rahmen_XML_Laden can only
            ' come from the file.
            VB_Konstante.Rahmen(1).UWert = 0
            Rahmen_XML_Laden()
            Assert.Equal(1.3F, VB_Konstante.Rahmen(1).UWert)
            Assert.Equal(1.6F, VB_Konstante.Rahmen(2).UWert)
        Finally
            File.WriteAllBytes(Datei, Vorher)
        End Try
    End Sub

    <Fact>
    Public Sub Nutzungsprofile_Datei_liest_zurueck_was_geschrieben_wurde()
        Dim Datei = Path.Combine(My.Application.Info.DirectoryPath, "Daten", "Nutzungsprofile.xml")
        Dim Vorher = File.ReadAllBytes(Datei)
        Try
            ' The file functions are driven without a window. Version_Setzen runs first, and all
            ' profiles 1 to VB_Anzahl_Nutzungsprofil are reset before the edit.
            Version_Setzen()
            Variablen_Nutzungsprofil_Neu(1, VB_Anzahl_Nutzungsprofil)
            With VB_Zonen_Nutzungsprofil(4)
                .Bezeichnung = "Labor klein"
                .Aktiv = True
                .Raum_Solltemperatur_Heizung = 20.5F
                .Klimakennwerttabelle_2018 = 3
                .Wartungswert_der_Beleuchtung_erforderlich = 500
            End With
            Nutzungsprofile_XML_Speichern()
            ' Resetting again before the load ensures that every value asserted below came from
            ' the file. Profile 5, never set, must read back with an empty name.
            Variablen_Nutzungsprofil_Neu(1, VB_Anzahl_Nutzungsprofil)
            Nutzungsprofile_XML_Laden()
            With VB_Zonen_Nutzungsprofil(4)
                Assert.Equal("Labor klein", .Bezeichnung)
                Assert.True(.Aktiv)
                Assert.Equal(20.5F, .Raum_Solltemperatur_Heizung)
                Assert.Equal(3, .Klimakennwerttabelle_2018)
                Assert.Equal(500.0F, .Wartungswert_der_Beleuchtung_erforderlich)
            End With
            Assert.Equal("", VB_Zonen_Nutzungsprofil(5).Bezeichnung)
        Finally
            File.WriteAllBytes(Datei, Vorher)
        End Try
    End Sub

    <Fact>
    Public Sub Randbedingungen_Nichtwohnbau_lehnen_EE_und_NH_zugleich_ab()
        Using P As New Laufendes_Programm(90)
            P.Werkzeug("Menue_Randbedingungen_18599")
            Dim Fm = P.Fenster(Of Form_Allgemeines_NWB_18599)()
            ' "1250" is entered while both classes are checked. The refused OK must show exactly
            ' one message and leave Nettogrundflaeche_NWB at 0.
            Laufendes_Programm.Feld(Fm, "Text_Nettogrundflaeche").Text = "1250"
            CType(Laufendes_Programm.Feld(Fm, "Check_EE_Klasse"), CheckBox).Checked = True
            CType(Laufendes_Programm.Feld(Fm, "Check_NH_Klasse"), CheckBox).Checked = True
            P.Klick(Fm, "Button_OK")
            Assert.Equal(1, P.Meldungen.Count)
            Assert.Equal(0.0F, VB_Allgemein.Energieausweis.Nettogrundflaeche_NWB)

            ' With only the EE class left checked, the same OK stores the area and both flags.
            CType(Laufendes_Programm.Feld(Fm, "Check_NH_Klasse"), CheckBox).Checked = False
            P.Klick(Fm, "Button_OK")
            Assert.Equal(1250.0F, VB_Allgemein.Energieausweis.Nettogrundflaeche_NWB)
            Assert.True(VB_Allgemein.Nichtwohnbau.Foerderbedingungen_EE_Klasse)
            Assert.False(VB_Allgemein.Nichtwohnbau.Foerderbedingungen_NH_Klasse)
        End Using
    End Sub

    <Fact>
    Public Sub Berechnungsverfahren_waehlt_die_Randbedingungen_nach_4108_oder_18599()
        Using P As New Laufendes_Programm(91)
            ' After the demo start with edition 91, Energiegesetz is 14. Choosing the 4108 method
            ' sets 13, and choosing 18599 sets it back to 14.
            Assert.Equal(14.0F, VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
            P.Werkzeug("Menue_Berechnungsverfahren_4108")
            P.Klick(P.Fenster(Of Form_Allgemeines_WB)(), "Berechnung_nach_4108")
            Assert.Equal(13.0F, VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)

            ' The same menu key opens a different dialog depending on the method chosen:
            ' Form_Allgemeines_WB_4108 here, Form_Allgemeines_WB_18599 below. The dialog is closed
            ' directly rather than with OK.
            P.Werkzeug("Menue_Randbedingungen_4108")
            Dim Fm4108 = P.Fenster(Of Form_Allgemeines_WB_4108)()
            Assert.NotNull(Fm4108)
            Fm4108.Close()

            P.Werkzeug("Menue_Berechnungsverfahren_4108")
            P.Klick(P.Fenster(Of Form_Allgemeines_WB)(), "Berechnung_nach_18599")
            Assert.Equal(14.0F, VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)

            P.Werkzeug("Menue_Randbedingungen_4108")
            Dim Fm = P.Fenster(Of Form_Allgemeines_WB_18599)()
            ' "0,05" is typed with a decimal comma, and the assertion below expects 0.05.
            Laufendes_Programm.Feld(Fm, "Text_Waermebrueckenfaktor").Text = "0,05"
            ' An own heat capacity that is no number is shown, and the dialog stays open for the correction.
            CType(Laufendes_Programm.Feld(Fm, "Auswahl_Bauart"), ComboBox).SelectedIndex = 3
            Laufendes_Programm.Feld(Fm, "Text_Bauart_Wert").Text = "x"
            P.Klick(Fm, "Button_OK")
            ' The non-numeric "x" yields exactly one message mentioning Button_OK_Click, and the
            ' dialog stays open. A valid 70 then closes it and stores both values.
            Assert.Single(P.Meldungen.Where(Function(m) m.Contains("Button_OK_Click")))
            Assert.False(Fm.IsDisposed)
            Laufendes_Programm.Feld(Fm, "Text_Bauart_Wert").Text = "70"
            P.Klick(Fm, "Button_OK")
            Assert.True(Fm.IsDisposed)
            Assert.Equal(70.0F, VB_Wohnbau_18599.Bauart_Wert)
            Assert.Equal(0.05F, VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert)
        End Using
    End Sub

    <Fact>
    Public Sub Randbedingungen_18599_listen_und_behalten_BEG_2022_bis_2024()
        Using P As New Laufendes_Programm(91)
            P.Werkzeug("Menue_Randbedingungen_4108")
            ' OK without any change stores the preselected index 11. The reopened dialog then
            ' preselects that stored index.
            P.Klick(P.Fenster(Of Form_Allgemeines_WB_18599)(), "Button_OK")
            Assert.Equal(11, VB_Allgemein.Wohnbau_18599.Foerderbedingungen)

            P.Werkzeug("Menue_Randbedingungen_4108")
            Dim Fm = P.Fenster(Of Form_Allgemeines_WB_18599)()
            Dim Liste = CType(Laufendes_Programm.Feld(Fm, "Auswahl_Foerderbedingungen"), ComboBox)
            Assert.Equal(11, Liste.SelectedIndex)
            ' Index 9 is chosen and kept as 9, so the stored value is the list index itself.
            Liste.SelectedIndex = 9
            P.Klick(Fm, "Button_OK")
            Assert.Equal(9, VB_Allgemein.Wohnbau_18599.Foerderbedingungen)
        End Using
    End Sub

    <Fact>
    Public Sub Primaerenergiefaktor_wird_am_gewaehlten_Energietraeger_geaendert()
        Using P As New Laufendes_Programm(91)
            P.Werkzeug("Menue_Primaerenergiefaktoren_4108")
            Dim Fm = P.Fenster(Of Form_Allgemeines_Energiefaktoren)()
            ' The wait gives the list time to fill before Erdgas is looked up by its text.
            P.Warten(300)
            Dim Liste = CType(Laufendes_Programm.Feld(Fm, "ListView_PE_Faktor"), ListView)
            Dim Erdgas = Liste.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "Erdgas")
            Erdgas.Selected = True
            P.Warten(100)
            Laufendes_Programm.Feld(Fm, "Text_PE_Faktor_Verbrauchskosten").Text = "0,12"
            P.Klick(Fm, "Button_OK")
            ' The item's Name holds the index into Primaerenergiefaktor, so only that carrier's
            ' cost changes. Entry 0 keeping 0.32 checks that no other carrier was touched.
            Assert.Equal(0.12F, VB_Konstante.Primaerenergiefaktor(CInt(Erdgas.Name)).Verbrauchskosten)
            Assert.Equal(0.32F, VB_Konstante.Primaerenergiefaktor(0).Verbrauchskosten)
        End Using
    End Sub

    <Fact>
    Public Sub Nutzungsprofil_wird_in_der_Datenbank_geaendert_und_gespeichert()
        Dim Datei = Path.Combine(My.Application.Info.DirectoryPath, "Daten", "Nutzungsprofile.xml")
        Dim Vorher = File.ReadAllBytes(Datei)
        Try
            Using P As New Laufendes_Programm(90)
                P.Werkzeug("Menue_DB_Nutzungsprofile_18599")
                ' The overview shows the profiles in a FlexGrid. get_TextMatrix(row, 2) reads the
                ' name column, with row 1 for profile 1 and row 2 for profile 2.
                Dim Fm = P.Fenster(Of Form_Allgemeines_Nutzungsprofile_Uebersicht)()
                P.Warten(500)
                Dim Tabelle = CType(Laufendes_Programm.Feld(Fm, "FlexGrid"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                Assert.Contains("Einzelbüro", Tabelle.get_TextMatrix(1, 2))
                Assert.Contains("Gruppenbüro", Tabelle.get_TextMatrix(2, 2))

                ' A profile of the standard is shown but cannot be saved.
                Tabelle.Row = 2
                Knopf(Fm, "MenuBearbeiten").PerformClick()
                P.Warten(300)
                Dim Detail = P.Fenster(Of Form_Allgemeines_Nutzungsprofile_Detail)()
                Assert.Equal("Gruppenbüro", Laufendes_Programm.Feld(Detail, "Text_Bezeichnung").Text)
                Assert.False(Laufendes_Programm.Feld(Detail, "Button_OK").Enabled)
                P.Klick(Detail, "Button_Abbrechen")

                ' Row 4 is editable. OK writes the new name and active flag into
                ' VB_Zonen_Nutzungsprofil(4) at once.
                Tabelle.Row = 4
                Knopf(Fm, "MenuBearbeiten").PerformClick()
                P.Warten(300)
                Detail = P.Fenster(Of Form_Allgemeines_Nutzungsprofile_Detail)()
                Laufendes_Programm.Feld(Detail, "Text_Bezeichnung").Text = "Labor"
                CType(Laufendes_Programm.Feld(Detail, "CheckAktiv"), CheckBox).Checked = True
                P.Klick(Detail, "Button_OK")
                Assert.Equal("Labor", VB_Zonen_Nutzungsprofil(4).Bezeichnung)

                ' After this toolbar click the window is left. The globals are then reset and
                ' reloaded from the file, where profile 4 must hold the edit and profile 2 must
                ' keep its standard name.
                Knopf(Fm, "MenuNutzungsprofile").PerformClick()
                P.Warten(200)
            End Using
            Variablen_Nutzungsprofil_Neu(1, VB_Anzahl_Nutzungsprofil)
            Nutzungsprofile_XML_Laden()
            Assert.Equal("Labor", VB_Zonen_Nutzungsprofil(4).Bezeichnung)
            Assert.True(VB_Zonen_Nutzungsprofil(4).Aktiv)
            Assert.Equal("Gruppenbüro", VB_Zonen_Nutzungsprofil(2).Bezeichnung)
        Finally
            File.WriteAllBytes(Datei, Vorher)
        End Try
    End Sub

    <Fact>
    Public Sub Kopiertes_Normprofil_wird_bearbeitet_gespeichert_und_wieder_geoeffnet()
        Dim Datei = Path.Combine(My.Application.Info.DirectoryPath, "Daten", "Nutzungsprofile.xml")
        Dim Vorher = File.ReadAllBytes(Datei)
        Try
            Using P As New Laufendes_Programm(90)
                P.Werkzeug("Menue_DB_Nutzungsprofile_18599")
                Dim Fm = P.Fenster(Of Form_Allgemeines_Nutzungsprofile_Uebersicht)()
                P.Warten(500)
                Dim Tabelle = CType(Laufendes_Programm.Feld(Fm, "FlexGrid"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                ' Profile 1 is copied and pasted onto row 44. The queued "Yes" answers the
                ' confirmation that pasting raises.
                Tabelle.Row = 1
                Knopf(Fm, "MenuKopieren").PerformClick()
                Tabelle.Row = 44
                P.Antworten.Enqueue("Yes")
                Knopf(Fm, "MenuEinfuegen").PerformClick()
                P.Warten(300)

                ' The pasted row is still selected, so Bearbeiten opens the copy for editing.
                Knopf(Fm, "MenuBearbeiten").PerformClick()
                P.Warten(300)
                Dim Detail = P.Fenster(Of Form_Allgemeines_Nutzungsprofile_Detail)()
                P.Eingeben(Detail, "Text_Bezeichnung=Einzelbüro Nord", "Text_Raum_Solltemperatur_Heizung=22")
                P.Klick(Detail, "Button_OK")
                Knopf(Fm, "MenuNutzungsprofile").PerformClick()
                ' The globals are reloaded from the file while the overview stays open. The
                ' reopened detail must therefore show what was saved, not what is still held in
                ' memory.
                Variablen_Nutzungsprofil_Neu(1, VB_Anzahl_Nutzungsprofil)
                Nutzungsprofile_XML_Laden()

                Knopf(Fm, "MenuBearbeiten").PerformClick()
                P.Warten(300)
                Detail = P.Fenster(Of Form_Allgemeines_Nutzungsprofile_Detail)()
                Assert.Equal("Einzelbüro Nord", Laufendes_Programm.Feld(Detail, "Text_Bezeichnung").Text)
                ' The temperature comes back formatted with two decimals and a comma, and the
                ' climate table shows A3. Assert.Single shows that the paste confirmation was the
                ' only message box during the whole run.
                Assert.Equal("22,00", Laufendes_Programm.Feld(Detail, "Text_Raum_Solltemperatur_Heizung").Text)
                Assert.Equal("A3", Laufendes_Programm.Feld(Detail, "Combo_Klimakennwerttabelle_1_2023").Text)
                Assert.Single(P.Meldungen)
            End Using
        Finally
            File.WriteAllBytes(Datei, Vorher)
        End Try
    End Sub

    <Fact>
    Public Sub Wohnbau_Nutzungsprofile_EFH_und_MFH_sind_Normdaten()
        Using P As New Laufendes_Programm(91)
            P.Werkzeug("Menue_DB_Nutzungsprofile_18599_EFH")
            P.Werkzeug("Menue_DB_Nutzungsprofile_18599_MFH")
            ' Both menu keys open the same form type, so each window is found through MdiChildren
            ' in that order. OK is disabled on the standard house profile.
            Dim Fenster = P.F.MdiChildren.OfType(Of Form_Allgemeines_Nutzungsprofil_Wohnbau)().ToList()
            Assert.Equal(2, Fenster.Count)
            Assert.Equal("Einfamilienhaus", Laufendes_Programm.Feld(Fenster(0), "Text_Bezeichnung").Text)
            Assert.Equal("Mehrfamilienhaus", Laufendes_Programm.Feld(Fenster(1), "Text_Bezeichnung").Text)
            Assert.False(Laufendes_Programm.Feld(Fenster(0), "Button_OK").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Richtwert_Warmwasser_verlangt_eine_Nutzung_und_wird_gespeichert()
        Dim Datei = Path.Combine(My.Application.Info.DirectoryPath, "Daten", "RichtwerteWW.xml")
        Dim Vorher = File.ReadAllBytes(Datei)
        Try
            Using P As New Laufendes_Programm(90)
                P.Werkzeug("Menue_DB_Richtwerte_Warmwasser")
                Dim Fm = P.Fenster(Of Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht)()
                P.Warten(500)
                Dim Tabelle = CType(Laufendes_Programm.Feld(Fm, "FlexGrid"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                ' A guide value of the standard is shown but cannot be saved.
                Tabelle.Row = 2
                Knopf(Fm, "MenuBearbeiten").PerformClick()
                P.Warten(300)
                Dim Detail = P.Fenster(Of Form_Allgemeines_Richtwerte_Warmwasser_Detail)()
                Assert.Equal("Schule ohne Duschen", Laufendes_Programm.Feld(Detail, "Text_Nutzung").Text)
                Assert.False(Laufendes_Programm.Feld(Detail, "Button_OK").Enabled)
                P.Klick(Detail, "Button_Abbrechen")

                Tabelle.Row = 3
                Knopf(Fm, "MenuBearbeiten").PerformClick()
                P.Warten(300)
                Detail = P.Fenster(Of Form_Allgemeines_Richtwerte_Warmwasser_Detail)()
                ' OK on row 3 with no use entered is refused with one message. After the name is
                ' filled in, the second OK is accepted.
                P.Klick(Detail, "Button_OK")
                Assert.Equal(1, P.Meldungen.Count)
                Laufendes_Programm.Feld(Detail, "Text_Nutzung").Text = "Schule mit Duschen"
                P.Klick(Detail, "Button_OK")
                Knopf(Fm, "MenuRichtwerteWW").PerformClick()
                P.Warten(200)
            End Using
            ' After a reset and reload from RichtwerteWW.xml, row 3 carries the new name. Row 2
            ' keeping its name shows that only the edited entry was written.
            Variablen_RichtwerteWW_Neu(1, VB_Anzahl_RichtwerteWW)
            RichtwerteWW_XML_Laden()
            Assert.Equal("Schule mit Duschen", VB_Richtwerte_WW_2023(3).Bezeichnung)
            Assert.Equal("Schule ohne Duschen", VB_Richtwerte_WW_2023(2).Bezeichnung)
        Finally
            File.WriteAllBytes(Datei, Vorher)
        End Try
    End Sub

    <Fact>
    Public Sub Baustoff_wird_geaendert_und_in_seine_Gruppendatei_geschrieben()
        ' Materials of a group are stored in their own file under Material. Mauerwerk.EnM is saved
        ' byte for byte beforehand and restored in Finally.
        Dim Datei = Path.Combine(My.Application.Info.DirectoryPath, "Material", "Mauerwerk.EnM")
        Dim Vorher = File.ReadAllBytes(Datei)
        Try
            Using P As New Laufendes_Programm(91)
                P.Werkzeug("Menue_DB_Baustoffe")
                Dim Fm = P.Fenster(Of Form_Allgemeines_Baustoff)()
                P.Warten(500)
                Dim Liste = CType(Laufendes_Programm.Feld(Fm, "ListView_Baustoffe"), ListView)
                Assert.Equal({"Kalksandstein 1800", "Vollziegel 1800", "Porenbeton 500"}, Liste.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                Liste.Items(1).Selected = True
                P.Warten(100)
                ' The conductivity field is a NumericUpDown, so its Value is compared and set as a
                ' Decimal rather than through Text.
                Assert.Equal(0.81D, CType(Laufendes_Programm.Feld(Fm, "TextBox_Schicht_Lambda"), NumericUpDown).Value)
                CType(Laufendes_Programm.Feld(Fm, "TextBox_Schicht_Lambda"), NumericUpDown).Value = 0.68D
                Laufendes_Programm.Feld(Fm, "TextBox_Schicht_Bezeichnung").Text = "Vollziegel 1600"
                ' OK renames the list row at once and writes the group file.
                P.Klick(Fm, "Button_OK")
                Assert.Equal("Vollziegel 1600", Liste.Items(1).Text)
            End Using
            Dim Zeilen = File.ReadAllLines(Datei)
            Assert.Equal("""Vollziegel 1600"",1800,1,0.68,10,5,10", Zeilen(4))
            Assert.Equal("""Kalksandstein 1800"",1800,1,0.99,10,15,25", Zeilen(3))
        Finally
            File.WriteAllBytes(Datei, Vorher)
        End Try
    End Sub

    <Fact>
    Public Sub Verglasung_wird_geaendert_und_als_Standard_gesichert()
        Dim Datei = Path.Combine(My.Application.Info.DirectoryPath, "Daten", "Verglasung.xml")
        Dim Vorher = File.ReadAllBytes(Datei)
        Try
            Using P As New Laufendes_Programm(91)
                P.Werkzeug("Menue_DB_Verglasung")
                Dim Fm = P.Fenster(Of Form_Allgemeines_Verglasung)()
                P.Warten(300)
                Dim Liste = CType(Laufendes_Programm.Feld(Fm, "ListView_Verglasung_Faktor"), ListView)
                Assert.Equal(VB_Konstante.Verglasung(2).Name, Liste.Items(2).Text)
                ' The U-value of item 2 is edited, then item 0 is selected before Standard. The
                ' edit is carried over when the selection moves, and the reload below proves that
                ' it reached Verglasung.xml.
                Liste.Items(2).Selected = True
                P.Warten(100)
                Laufendes_Programm.Feld(Fm, "Text_UWert").Text = "2,5"
                Liste.Items(0).Selected = True
                P.Warten(100)
                P.Klick(Fm, "Button_Standard")
                P.Klick(Fm, "Button_OK")
                Assert.Equal(2.5F, VB_Konstante.Verglasung(2).UWert)
            End Using
            VB_Konstante.Verglasung(2).UWert = 0
            Verglasung_XML_Laden()
            Assert.Equal(2.5F, VB_Konstante.Verglasung(2).UWert)
        Finally
            File.WriteAllBytes(Datei, Vorher)
        End Try
    End Sub

    <Fact>
    Public Sub Abstandshalter_wird_geaendert_und_als_Standard_gesichert()
        Dim Datei = Path.Combine(My.Application.Info.DirectoryPath, "Daten", "Abstandshalter.xml")
        Dim Vorher = File.ReadAllBytes(Datei)
        Try
            Using P As New Laufendes_Programm(91)
                P.Werkzeug("Menue_DB_Abstandshalter")
                Dim Fm = P.Fenster(Of Form_Allgemeines_Abstandshalter)()
                P.Warten(300)
                Dim Liste = CType(Laufendes_Programm.Feld(Fm, "ListView_Abstandshalter"), ListView)
                Assert.Equal(CInt(VB_Anzahl_Abstandshalter) + 1, Liste.Items.Count)
                ' The same pattern is used as for glazing: item 3 is edited, the selection moves
                ' to item 0, the file is saved, and the value is zeroed before reloading.
                Liste.Items(3).Selected = True
                P.Warten(100)
                Laufendes_Programm.Feld(Fm, "Text_UWert").Text = "0,05"
                Liste.Items(0).Selected = True
                P.Warten(100)
                P.Klick(Fm, "Button_Standard")
                P.Klick(Fm, "Button_OK")
            End Using
            VB_Konstante.Abstandshalter(3).UWert = 0
            Abstandshalter_XML_Laden()
            Assert.Equal(0.05F, VB_Konstante.Abstandshalter(3).UWert)
        Finally
            File.WriteAllBytes(Datei, Vorher)
        End Try
    End Sub

    ''' <summary>
    ''' The search walks every ToolStrip in the form's control tree, which includes a MenuStrip
    ''' since it derives from ToolStrip. Only top-level items are searched, not their drop-downs.
    ''' First throws when no item has that name.
    ''' </summary>
    Private Shared Function Knopf(Fm As Control, Name As String) As ToolStripItem
        Return Laufendes_Programm.Alle(Fm).OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).First(Function(i) i.Name = Name)
    End Function

End Class

''' <summary>
''' The main window of the program, started with the edition that Daten.dat names. A timer answers
''' the message boxes and file dialogs from <see cref="Antworten"/> as a person would.
''' </summary>
Friend Class Laufendes_Programm
    Implements IDisposable

    ''' <summary>
    ''' The single main window of the running program. Fenster, Werkzeug and Dispose all work
    ''' through it.
    ''' </summary>
    Public F As Form_Zentrale_2
    ''' <summary>
    ''' Answers are consumed by Uhr_Tick, in order. Each is either a button caption for a message
    ''' box or a path for a file dialog.
    ''' </summary>
    Public ReadOnly Antworten As New Queue(Of String)
    ''' <summary>
    ''' Every message box the timer sees is added here as "title: text", whether or not a queued
    ''' answer was used for it.
    ''' </summary>
    Public ReadOnly Meldungen As New List(Of String)
    ''' <summary>
    ''' This Windows Forms timer ticks on the UI thread, so it only runs while Warten or another
    ''' message loop pumps events.
    ''' </summary>
    Private WithEvents Uhr As New Timer With {.Interval = 100}

    ''' <summary>Writes Daten.dat for the edition (with a company name unless Firma is empty) and starts.</summary>
    Public Sub New(Hersteller As Integer, Optional Firma As String = "Planungsbüro", Optional Datendatei_schreiben As Boolean = True,
                   Optional Demo_starten As Boolean = True)
        ' Daten.dat is written in the program folder before the form is created, so the start
        ' reads this edition and company name.
        If Datendatei_schreiben Then
            File.WriteAllLines(Path.Combine(My.Application.Info.DirectoryPath, "Daten.dat"),
                               {"[Daten]", "Hersteller=" & Hersteller, "Start=1", "[Firmendaten]", "Name_1=" & Firma})
        End If
        ' The timer starts before Show, so message boxes raised while the program starts are
        ' answered and recorded too.
        Uhr.Start()
        F = Global.Start.My.MyProject.Forms.Form_Zentrale_2
        F.Show()
        ' The private Laden_Fertig field is read by reflection and polled for up to 60 seconds.
        ' The loop keeps pumping messages, so the start can finish and its message boxes get
        ' answered.
        Dim Fertig = GetType(Form_Zentrale_2).GetField("Laden_Fertig", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Ende = Now.AddSeconds(60)
        While Not CBool(Fertig.GetValue(F)) AndAlso Now < Ende
            Warten(50)
        End While
        ' A start that never finished fails with all recorded messages, joined by " | ", in the
        ' exception text.
        If Not CBool(Fertig.GetValue(F)) Then Throw New Exception("Der Start endete nicht: " & String.Join(" | ", Meldungen))
        If Demo_starten Then Klick(F, "Button_Demo_starten")
    End Sub

    ''' <summary>
    ''' Messages are pumped in 10 ms steps until the time is up. The body runs at least once, so
    ''' even Warten(0) handles pending events once.
    ''' </summary>
    Public Sub Warten(ms As Integer)
        Dim Ende = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < Ende
    End Sub

    ''' <summary>
    ''' The first MenuStrip in the window is searched depth first, through every nested drop-down.
    ''' The result is Nothing if no entry has the key, and the callers below then throw.
    ''' </summary>
    Private Function Menueeintrag(Key As String) As ToolStripMenuItem
        Dim Menue = Alle(F).OfType(Of MenuStrip)().First()
        ' The delegate is declared before it is assigned, so the lambda can call itself for the
        ' drop-down items.
        Dim Suche As Func(Of ToolStripItemCollection, ToolStripMenuItem) = Nothing
        Suche = Function(Items)
                    For Each m In Items.OfType(Of ToolStripMenuItem)()
                        If m.Name = Key Then Return m
                        Dim k = Suche(m.DropDownItems)
                        If k IsNot Nothing Then Return k
                    Next
                    Return Nothing
                End Function
        Return Suche(Menue.Items)
    End Function

    ''' <summary>Clicks the menu entry of a toolbar key.</summary>
    Public Sub Werkzeug(Key As String)
        ' After the click, Warten(300) gives the opened window or message box time to appear and
        ' lets the timer answer it.
        Menueeintrag(Key).PerformClick()
        Warten(300)
    End Sub

    Public Function Werkzeug_aktiv(Key As String) As Boolean
        Return Menueeintrag(Key).Enabled
    End Function

    Public Function Beschriftung(Key As String) As String
        Return Menueeintrag(Key).Text
    End Function

    ''' <summary>
    ''' The result lists the control itself first, then all of its descendants, recursively in
    ''' pre-order.
    ''' </summary>
    Public Shared Function Alle(c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.OfType(Of Control).SelectMany(Function(k) Alle(k)))
    End Function

    ''' <summary>
    ''' Among the MDI children of type T, the last one is returned. If none is open the result is
    ''' Nothing, which the company-data check relies on.
    ''' </summary>
    Public Function Fenster(Of T As Form)() As T
        Return F.MdiChildren.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>The form's control of that name, also where it stands on a tab that is not shown.</summary>
    Public Shared Function Feld(Fm As Control, Name As String) As Control
        ' The control is found by reflection on its property of that name, not through Controls.
        ' This reaches controls on tab pages that are not shown. An unknown name leaves
        ' GetProperty empty and the call throws.
        Return CType(Fm.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(Fm), Control)
    End Function

    ''' <summary>Types "Name=Text" into the named fields.</summary>
    Public Sub Eingeben(Fm As Control, ParamArray Felder() As String)
        For Each Eintrag In Felder
            ' Splitting at the first "=" only lets the text itself contain "=". An entry with no
            ' "=" fails on Teile(1).
            Dim Teile = Eintrag.Split({"="c}, 2)
            Feld(Fm, Teile(0)).Text = Teile(1)
        Next
    End Sub

    Public Sub Klick(Fm As Control, Name As String)
        ' PerformClick is called by late binding, so any control type that offers that method can
        ' be clicked, not only Button.
        CallByName(Feld(Fm, Name), "PerformClick", CallType.Method)
        Warten(200)
    End Sub

    Private Sub Uhr_Tick(sender As Object, e As EventArgs) Handles Uhr.Tick
        ' The open forms are copied into a list first. Clicking a button closes its form, which
        ' would otherwise change the collection while it is being walked.
        For Each Fm In Application.OpenForms.Cast(Of Form)().ToList()
            Select Case Fm.GetType().Name
                Case "MessageBoxForm"
                    ' msgbox_text is a private field of the box's form. If it is not there, only
                    ' the title is recorded.
                    Dim Textfeld = Fm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    Meldungen.Add(Fm.Text & ": " & If(Textfeld Is Nothing, "", CStr(Textfeld.GetValue(Fm))))
                    Dim Knoepfe = Fm.Controls.OfType(Of Button)().ToList()
                    Dim Wahl As Button = Nothing
                    ' A queued answer is only used, and only dequeued, when a button carries
                    ' exactly that text. Otherwise OK is pressed, or the first button if there is
                    ' no OK. For example, with "Yes" queued and a box that has only OK, OK is
                    ' pressed and "Yes" waits for the next box.
                    If Antworten.Count > 0 Then Wahl = Knoepfe.FirstOrDefault(Function(b) b.Text = Antworten.Peek())
                    If Wahl IsNot Nothing Then
                        Antworten.Dequeue()
                    Else
                        Wahl = If(Knoepfe.FirstOrDefault(Function(b) b.Text = "OK"), Knoepfe.First())
                    End If
                    Wahl.PerformClick()
                Case "DialogForm"
                    ' File dialogs are left open until an answer is queued. A test that forgets to
                    ' queue a path would leave the dialog waiting.
                    If Antworten.Count = 0 Then Continue For
                    ' The file-name box is picked as the first control of exactly type ComboBox
                    ' with the DropDown style. Derived combo box types are skipped by the type
                    ' check.
                    Dim Name = Alle(Fm).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                    Name.Text = Antworten.Dequeue()
                    ' The dialog is confirmed through whichever button is captioned "Save" or
                    ' "Open".
                    Alle(Fm).OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
            End Select
        Next
    End Sub

    ''' <summary>Ends the program through its menu, answering "No" to saving.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The program is ended through its own menu. The queue is cleared and "No" queued, so
        ' leftover answers cannot reach the closing prompts and saving is declined.
        If Not F.IsDisposed Then
            Antworten.Clear()
            Antworten.Enqueue("No")
            Werkzeug("Menue_Beenden")
        End If
        ' The timer is stopped and disposed even when the window is already gone, so it no longer
        ' answers the next run's boxes.
        Uhr.Stop()
        Uhr.Dispose()
    End Sub
End Class
