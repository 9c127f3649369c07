Imports System.IO
Imports System.Reflection
Imports Start
Imports Start.Modul_Variablen

''' <summary>
''' The print screens hand the project's values to the report engine, whose output file
''' is read back; the wiki export writes a case's values to its INI file; the licence screen keeps
''' what is typed in Daten.dat. Every test works in its own temporary folder.
''' </summary>
Public Class Test_Druck
    Implements IDisposable

    ''' <summary>
    ''' A GUID in N form gives each test instance its own folder name, so repeated or parallel runs
    ''' do not share files.
    ''' </summary>
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "Test_Druck_" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It points the
    ''' program's shared VB_Version paths at the folder: temp output and Daten.dat go there, and
    ''' templates are read from the test's base directory.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Ordner, "temp"))
        VB_Version.DatenPfadTemp = Ordner
        VB_Version.DatenPfadVorlagen = AppDomain.CurrentDomain.BaseDirectory
        VB_Version.Datendatei = Path.Combine(Ordner, "Daten.dat")
    End Sub

    ''' <summary>
    ''' Removes the folder recursively, with the report output and Daten.dat.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Ordner, True)
    End Sub

    ''' <summary>
    ''' Calls a private parameterless instance method by name. A misspelt name makes GetMethod
    ''' return Nothing and the call fail, and an exception inside the method arrives wrapped in a
    ''' TargetInvocationException.
    ''' </summary>
    Private Shared Sub Aufrufen(Ziel As Object, Methode As String)
        Ziel.GetType().GetMethod(Methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ziel, Nothing)
    End Sub

    <Fact>
    Public Sub NWB_Ausdruck_enthaelt_die_Zonen_und_die_von_ihnen_genutzten_Anlagen()
        VB_Allgemein.Projektadressen.Bezeichnung = "Verwaltungsbau Lindenweg"
        VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche = 600
        ' Zones left by other tests are cleared the way a new project clears them.
        Variablen_Zonen_Neu(0, VB_Anzahl_Zonen)
        ' New Single(4) gives indices 0 to 4, so Heizung_Nr(0) can be written below and no system
        ' numbers left by earlier tests remain.
        For z As Integer = 1 To 3
            VB_Zonen(z).Warmwasser_Nr = New Single(4) {}
            VB_Zonen(z).Heizung_Nr = New Single(4) {}
            VB_Zonen(z).Beleuchtung_Nr = 0
            VB_Zonen(z).Klima_Nr = 0
        Next
        VB_Heizung(1).Bezeichnung = "Gas-Brennwertkessel" : VB_Heizung(1).Aktiv = True
        VB_Klima(1).Bezeichnung = "Split-Geraet" : VB_Klima(1).Aktiv = True
        ' Klima 2 is active but used only by the inactive zone 3, so its name must not reach the
        ' report.
        VB_Klima(2).Bezeichnung = "Ungenutzt" : VB_Klima(2).Aktiv = True
        With VB_Zonen(1)
            .Aktiv = True : .Bezeichnung = "Buero" : .Nettoflaeche = 480 : .Heizung_Nr(0) = 1 : .Klima_Nr = 1
            ' The stored choice n prints as label n + 1: 1 → _2, 2 → _3, 3 → _4, as the assertions
            ' below expect.
            .Nutzungsprofil_Normal_Nr = 1 : .Nachtabschaltung_Nutzungstage = 1 : .Fensterlueftung_Art = 1
            .Windabschirmungsklasse = 2 : .Einstufung_der_Dichtheit = 3
            .U_Durchschnitt_Opake_vorh = 0.28F : .U_Durchschnitt_Opake_zul = 0.35F : .U_Durchschnitt_BEG_55_Transparent_zul = 1.1F
        End With
        With VB_Zonen(2)
            .Aktiv = True : .Bezeichnung = "Besprechung" : .Nettoflaeche = 120 : .Heizung_Nr(0) = 1
            .Nutzungsprofil_Normal_Nr = 2 : .Nachtabschaltung_Nicht_Nutzungstage = 2 : .U_Durchschnitt_Lichtband_Prozent = 87.5F
        End With
        ' The usage profiles the zones use print with their values.
        VB_Zonen_Nutzungsprofil(1).Bezeichnung = "Einzelbuero" : VB_Zonen_Nutzungsprofil(1).Taegliche_Nutzungszeit_von = 7
        VB_Zonen_Nutzungsprofil(2).Bezeichnung = "Besprechungsraum" : VB_Zonen_Nutzungsprofil(2).Luftvolumenstrom_flaechenbezogen = 2.5F
        ' An inactive zone is left out, with all it uses; so are the unnamed zones of a new project.
        With VB_Zonen(3)
            .Aktiv = False : .Bezeichnung = "Abgemeldet" : .Nettoflaeche = 50 : .Klima_Nr = 2
        End With

        Using Formular As New Form_Projekt_18599_NWB_Drucken_LL(1)
            Aufrufen(Formular, "Ausdruck_starten")
            ' Ausdruck_starten writes the report file whose name the preview control holds, and it
            ' is read back as plain text.
            Dim Bericht As String = File.ReadAllText(Formular.PreviewControl.FileName)

            Assert.Contains("Vorlage_18599_NWB.lst", Bericht)
            Assert.Contains("Bauvorhaben.Bezeichnung=Verwaltungsbau Lindenweg", Bericht)
            Assert.Contains("Allgemein.Berechnungsart=1", Bericht)
            ' The lists are zero-based: zone 1 is [0] and zone 2 is [1].
            Assert.Contains(".ZonenList[0].Bezeichnung=Buero", Bericht)
            Assert.Contains(".ZonenList[0].Heizung_Text=Gas-Brennwertkessel", Bericht)
            Assert.Contains(".ZonenList[1].Nettoflaeche=120", Bericht)
            ' Each zone's choices print as the zone screen names them, its mean U-values as stored.
            With Global.Start.My.MySettingsProperty.Settings
                Assert.Contains(".ZonenList[0].Nachtabschaltung=" & MySprache(.Beschriftung_Nachtabschaltung_Nutzungstage_2), Bericht)
                Assert.Contains(".ZonenList[0].Fensterlueftung_Art=" & MySprache(.Beschriftung_Fensterlueftung_Art_2), Bericht)
                Assert.Contains(".ZonenList[0].Windabschirmungsklasse=" & MySprache(.Beschriftung_Windabschirmungsklasse_3), Bericht)
                Assert.Contains(".ZonenList[0].Einstufung_der_Dichtheit=" & MySprache(.Beschriftung_Einstufung_der_Dichtheit_4), Bericht)
                Assert.Contains(".ZonenList[1].Nachtabschaltung_WE=" & MySprache(.Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_3), Bericht)
            End With
            ' Numbers print with a comma as decimal separator: 0.28F becomes 0,28 and 87.5F
            ' becomes 87,5.
            Assert.Contains(".ZonenList[0].U_Durchschnitt_Opake_vorh=0,28", Bericht)
            Assert.Contains(".ZonenList[0].U_Durchschnitt_Opake_zul=0,35", Bericht)
            ' The stored BEG_55 field is written under the report name
            ' U_Durchschnitt_KfW_55_Transparent_zul.
            Assert.Contains(".ZonenList[0].U_Durchschnitt_KfW_55_Transparent_zul=1,1", Bericht)
            Assert.Contains(".ZonenList[1].U_Durchschnitt_Lichtband_Prozent=87,5", Bericht)
            Assert.Contains(".NutzungsrandbedingungenList[0].Bezeichnung=Einzelbuero", Bericht)
            Assert.Contains(".NutzungsrandbedingungenList[0].Taegliche_Nutzungszeit_von=7", Bericht)
            Assert.Contains(".NutzungsrandbedingungenList[1].Luftvolumenstrom_flaechenbezogen=2,5", Bericht)
            Assert.DoesNotContain(".ZonenList[2]", Bericht)
            ' A system's area is the net area of the active zones it serves.
            Assert.Contains(".HeizungList[0].Flaeche=600", Bericht)
            Assert.Contains(".KlimaList[0].Flaeche=480", Bericht)
            Assert.DoesNotContain("Ungenutzt", Bericht)
        End Using
    End Sub

    <Fact>
    Public Sub Beiblatt_3_Ausdruck_enthaelt_das_Projekt_und_die_Ausgabedaten()
        VB_Allgemein.Projektadressen.Bezeichnung = "Einfamilienhaus Birkenweg"
        VB_Allgemein.Projektadressen.ProjektNr = 17
        Using Formular As New Form_Beiblatt_3(0)
            Aufrufen(Formular, "Ausdruck_starten")
            Dim Bericht As String = File.ReadAllText(Formular.PreviewControl.FileName)

            Assert.Contains("Vorlage_Beiblatt_3.lst", Bericht)
            Assert.Contains("Bauvorhaben.Bezeichnung=Einfamilienhaus Birkenweg", Bericht)
            Assert.Contains("Bauvorhaben.ProjektNr=17", Bericht)
            ' Only the presence of an Ausgabe entry is checked, not its value.
            Assert.Contains("Ausgabe=", Bericht)
        End Using
    End Sub

    <Fact>
    Public Sub Wohnbau_4108_Ausdruck_zeigt_die_Wohnflaechenformeln_nach_deren_eigener_Wahl()
        Variablen_Alle_Neu()
        VB_Allgemein.Wohnbau.Wohnflaeche_Formelberechnung = True
        VB_Allgemein.Wohnbau.Nettovolumen_Formelberechnung = False
        Using Formular As New Form_Projekt_4108_WB_Drucken_LL()
            Aufrufen(Formular, "ListLabel_Randbedingungen_anmelden")
            ' ToDictionary throws on a duplicate key, so a variable registered twice also fails
            ' the test.
            Dim Werte = Formular.ListLabel_SE.Variables.ToDictionary(Function(v) v.Key, Function(v) v.Value)

            Assert.True(CBool(Werte("Randbedingungen.Wohnflaeche.Formel_Aktiv")))
            Assert.False(CBool(Werte("Randbedingungen.Nettovolumen.Formel_Aktiv")))
        End Using
    End Sub

    <Fact>
    Public Sub EEWaermeG_Ausdruck_meldet_die_15_Prozent_unter_Massnahme_6()
        Variablen_Alle_Neu()
        VB_Allgemein.EEWaermeG.Anforderung_6 = True
        VB_Allgemein.EEWaermeG.Anforderung_6_1 = True
        ' Both editions' prints register the sub-flag of measure 6 under measure 6.
        Using WB_18599 As New Form_Projekt_18599_WB_Drucken_LL(), WB_4108 As New Form_Projekt_4108_WB_Drucken_LL()
            Aufrufen(WB_18599, "ListLabel_EEWarmG_anmelden")
            Aufrufen(WB_4108, "ListLabel_EEWarmG_anmelden")
            ' The 18599 form registers on ListLabel and the 4108 form on ListLabel_SE, and both
            ' are checked in the same way.
            For Each Bericht In {WB_18599.ListLabel, WB_4108.ListLabel_SE}
                Dim Werte = Bericht.Variables.ToDictionary(Function(v) v.Key, Function(v) v.Value)

                Assert.True(CBool(Werte("Ergebnisse.EEWarmG.Massnahme6.min15")))
                ' The sub-flag must appear under measure 6 only and not under measure 4.
                Assert.False(Werte.ContainsKey("Ergebnisse.EEWarmG.Massnahme4.min15"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Wiki_INI_haelt_Gebaeude_und_Ergebnisse_und_nimmt_fuer_Typ9_das_Referenzgebaeude()
        ' Project and reference building get different values (180/175, 1234.5/999), so each INI
        ' file shows which building it was written from.
        VB_Wohnbau_18599.Bruttoflaeche = 180
        VB_Wohnbau_18599_Referenzgebaeude.Bruttoflaeche = 175
        VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_Normal.Jahr = 1234.5F
        VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_Normal.Jahr = 999

        Dim Programm As String = Path.GetDirectoryName(GetType(Form_Zentrale_2).Assembly.Location)
        ' The files are written next to the program assembly, which is why Finally deletes them
        ' there.
        Dim Projekt As New Modul_INI(Path.Combine(Programm, "EFH2026-NB-Typ1.ini"))
        Dim Referenz As New Modul_INI(Path.Combine(Programm, "EFH2026-REF-Typ9.ini"))
        Try
            Wiki_INI_WB_2026_erstellen("EFH2026-NB-Typ1")
            Wiki_INI_WB_2026_erstellen("EFH2026-REF-Typ9")

            Assert.Equal("2026", Projekt.ReadString("Allgemein", "Norm", ""))
            ' Each default is the opposite of the expected value (True here, False and "0"
            ' elsewhere), so a missing key fails the check.
            Assert.False(Projekt.ReadBoolean("Allgemein", "Referenzgebaeude", True))
            Assert.Equal(180.0F, Projekt.ReadSingle("Gebaeude", "Bruttoflaeche", "0"))
            Assert.Equal(1234.5F, Projekt.ReadSingle("Heizung", "Q_h_outg_Normal", "0"))

            Assert.True(Referenz.ReadBoolean("Allgemein", "Referenzgebaeude", False))
            Assert.Equal(175.0F, Referenz.ReadSingle("Gebaeude", "Bruttoflaeche", "0"))
            Assert.Equal(999.0F, Referenz.ReadSingle("Heizung", "Q_h_outg_Normal", "0"))
        Finally
            File.Delete(Path.Combine(Programm, "EFH2026-NB-Typ1.ini"))
            File.Delete(Path.Combine(Programm, "EFH2026-REF-Typ9.ini"))
        End Try
    End Sub

    <Fact>
    Public Sub Freischalten_schreibt_die_Eingaben_in_Daten_dat_und_liest_sie_wieder()
        Using Formular As New Form_Lock
            ' Show runs the form's load code before the fields are typed in; the private click
            ' handler is then invoked with a Nothing sender.
            Formular.Show()
            Formular.Text_Benutzername.Text = "Ingenieurbuero Muster"
            Formular.Text_Lizenznummer.Text = "4711"
            Formular.Text_Lizenzcode.Text = "LOCK-9999"
            Formular.GetType().GetMethod("Button_OK_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Formular, New Object() {Nothing, EventArgs.Empty})
        End Using
        ' The code is read straight from section Lock of Daten.dat in the test folder.
        Assert.Equal("LOCK-9999", New Modul_INI(VB_Version.Datendatei).ReadString("Lock", "Lizenzcode", ""))

        Using Formular As New Form_Lock
            ' A second form fills its fields from Daten.dat when shown, which proves the round
            ' trip.
            Formular.Show()
            Assert.Equal("Ingenieurbuero Muster", Formular.Text_Benutzername.Text)
            Assert.Equal("4711", Formular.Text_Lizenznummer.Text)
            Assert.Equal("LOCK-9999", Formular.Text_Lizenzcode.Text)
        End Using
    End Sub

End Class
