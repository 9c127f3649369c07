Imports combit.Reporting

''' <summary>
''' Print screen of the non-residential edition: hands the project's zones, lighting, hot water,
''' heating, air handling and cooling systems, usage conditions and results to List &amp; Label,
''' prints them with Vorlagen\Vorlage_18599_NWB.lst into the temp folder and shows the printout.
''' Typ is the calculation method (Randbedingung_Berechnungsart) the main window hands over.
''' </summary>
Partial Public Class Form_Projekt_18599_NWB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared with upper bound 0, so it holds exactly one record. Only index 0 is ever used, and
    ''' GetGeneric_Druck_18599_NWB replaces it on every print run, so a refresh never shows data
    ''' left over from the previous run.
    ''' </summary>
    Private Druck_18599_NWB(0) As Class_Druck_18599_NWB
    ''' <summary>
    ''' Kept from the constructor only so that ListLabel_anmelden can hand it to the report as the
    ''' variable Allgemein.Berechnungsart.
    ''' </summary>
    Private Typ As Integer
    ''' <summary>
    ''' Assigned to ListLabel.LicensingInfo on every run of Ausdruck_starten, just before Print is
    ''' called.
    ''' </summary>
    Private List_Label_Lizenz As String = "<LIZENZSCHLUESSEL>"

    ''' <summary>
    ''' Only stores Typ and prepares the window. No data is gathered here; that waits until the form
    ''' loads or the refresh button is clicked.
    ''' </summary>
    Public Sub New(ByVal Typ As Integer)

        InitializeComponent()

        Me.Typ = Typ
        Me.Text = MySprache(My.Settings.Beschriftung_Drucken)

        ' As in the residential print screens: the demo version may neither save nor print.
        If VB_Version.Registrierung.Demo And Not VB_Version.Entwicklung Then
            PreviewControl.ToolbarButtons.SaveAs = LlButtonState.Hidden
            PreviewControl.ToolbarButtons.PrintAllPages = LlButtonState.Hidden
            PreviewControl.ToolbarButtons.PrintCurrentPage = LlButtonState.Hidden
        End If

        FormHintergrundFarbe(VB_Version.Optik, Me)

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Visible is set before the print runs, so the window is already on screen while the pages
        ' are produced.
        Me.Visible = True
        ' A zero total net floor area means there are no usable zones, so nothing is printed. The
        ' refresh button is disabled and the preview stays empty.
        If VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche > 0 Then
            Ausdruck_starten()
        Else
            Button_Aktualisieren.Enabled = False
            MsgBox(MySprache(My.Settings.Meldung_zu_wenig_Angaben), , MySprache(My.Settings.Meldung_Achtung))
        End If
    End Sub

    ''' <summary>
    ''' Each click reads the project's current global data again and writes a new output file, so
    ''' edits made elsewhere while this window is open show up here.
    ''' </summary>
    Private Sub Button_Aktualisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Aktualisieren.Click
        Ausdruck_starten()
    End Sub

    ''' <summary>
    ''' The order matters. The data is bound first, then the extra variables are registered, then
    ''' the output file is set, then Print writes it, and only after that is the preview pointed at
    ''' the file. Any failure lands in the Catch, and the preview keeps the file it showed before.
    ''' </summary>
    Private Sub Ausdruck_starten()
        Try
            Cursor.Current = Cursors.WaitCursor
            ListLabel.SetDataBinding(GetGeneric_Druck_18599_NWB(), String.Empty)
            ' With AsVariables, List & Label offers the fields of the single root record as report
            ' variables, while its lists (zones, systems, profiles) remain available as tables.
            ListLabel.AutoMasterMode = LlAutoMasterMode.AsVariables
            ' Called after SetDataBinding so that the hand-built variables sit beside those taken
            ' from the bound record.
            ListLabel_anmelden()

            ' The shared counter is raised before the name is built, so every run writes a new
            ' file. For example, if Bildnummer was 4, this run writes Druck_18599_NWB_5.ll in the
            ' temp folder.
            VB_Version.Bildnummer += 1
            Dim Ausgabedatei As String = VB_Version.DatenPfadTemp & "\temp\Druck_18599_NWB_" & VB_Version.Bildnummer & ".ll"
            ListLabel.LicensingInfo = List_Label_Lizenz
            ' Clears any export options left from an earlier run, so only the job file name set on
            ' the next line applies.
            ListLabel.ExportOptions.Clear()
            ListLabel.Core.LlSetOptionString(LlOptionString.ExportJobFilename, Ausgabedatei)
            ListLabel.Print(LlProject.List, VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_NWB.lst", False, LlPrintMode.Direct Or LlPrintMode.ShowFileMenu)

            ' The preview loads the file only after Print has returned without an exception.
            PreviewControl.FileName = Ausgabedatei
        Catch ex As Exception
            MsgBox("Bei der Erstellung der Druckseiten hat es einen Fehler gegeben. Bitte Aktualisieren Sie den Ausdruck nochmals." & vbCr & vbCr & ex.Message)
        End Try
        ' Placed after the Try block, so the cursor is reset on success and after an error alike.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds the values that are not part of the bound record: program and licence name, the
    ''' calculation method, the project address fields, and the yearly results of the building and
    ''' of the reference building.
    ''' </summary>
    Private Sub ListLabel_anmelden()
        With ListLabel
            .Variables.Add("Allgemein.Programmname", VB_Version.Programmname & " [" & VB_Version.Versionsnummer & "]")
            .Variables.Add("Allgemein.Lizenzname", VB_Version.Lizenzname)
            .Variables.Add("Allgemein.Berechnungsart", Typ)
            .Variables.Add("Bauvorhaben.Bezeichnung", VB_Allgemein.Projektadressen.Bezeichnung)
            .Variables.Add("Bauvorhaben.Bearbeiter", VB_Allgemein.Projektadressen.Bearbeiter)
            .Variables.Add("Objekt.Ort", VB_Allgemein.Projektadressen.Objekt_Ort)
            .Variables.Add("Ergebnisse.Projekt.Nettoflaeche", VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche)
            .Variables.Add("Ergebnisse.Projekt.Q_p", VB_Allgemein.Nichtwohnbau.Q_p.Jahr)
            .Variables.Add("Ergebnisse.Projekt.Q_f", VB_Allgemein.Nichtwohnbau.Q_f_HW.Jahr)
            .Variables.Add("Ergebnisse.Referenzgebaeude.Q_p", VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_p.Jahr)
            ' Marks Lizenzname as read-only in the List & Label designer workspace.
            .DesignerWorkspace.ReadOnlyObjects.Add("Lizenzname")
        End With
    End Sub

    ''' <summary>
    ''' One record with a list each: the active zones, the systems they use and the usage
    ''' profiles, every entry named as the project names it.
    ''' </summary>
    Private Function GetGeneric_Druck_18599_NWB() As List(Of Class_Druck_18599_NWB)
        ' A fresh record is created on every run, titled with the project name. All lists below
        ' are filled into it.
        Druck_18599_NWB(0) = New Class_Druck_18599_NWB(VB_Allgemein.Projektadressen.Bezeichnung)
        ' Collects each usage profile number once, in the order the zones first use it. Only these
        ' profiles are printed as usage conditions.
        Dim Profile As New List(Of Single)

        With Druck_18599_NWB(0)
            For z As Integer = 1 To VB_Anzahl_Zonen
                ' A zone counts only when it has a name and is active. Flaeche_der_Zonen applies
                ' the same filter, so the zones listed and the areas summed always agree.
                If VB_Zonen(z).Bezeichnung <> "" And VB_Zonen(z).Aktiv Then
                    .ZonenList.Add(Zone_anmelden(z))
                    ' Duplicates are skipped. For example, zones 1, 2 and 3 with profiles 5, 5 and
                    ' 7 give Profile = {5, 7}, so two usage-condition entries are printed.
                    If Not Profile.Contains(VB_Zonen(z).Nutzungsprofil_Normal_Nr) Then Profile.Add(VB_Zonen(z).Nutzungsprofil_Normal_Nr)
                End If
            Next

            For Each Nr As Single In Profile
                With VB_Zonen_Nutzungsprofil(Nr)
                    ' Every profile value is passed as text except DIN and
                    ' keine_Kuehlfunktion_Referenzgebaeude, which are passed unchanged.
                    Druck_18599_NWB(0).NutzungsrandbedingungenList.Add(New Class_Druck_Nutzungsrandbedingungen(.Bezeichnung, .Nummer_2018,
                        .Taegliche_Nutzungszeit_von.ToString, .Taegliche_Nutzungszeit_bis.ToString, .Jaehrliche_Nutzungstage.ToString,
                        .Jaehrliche_Nutzungsstunden_Tag.ToString, .Jaehrliche_Nutzungsstunden_Nacht.ToString,
                        .Taegliche_Betriebszeit_RLT_von.ToString, .Taegliche_Betriebszeit_RLT_bis.ToString,
                        .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.ToString, .Taegliche_Betriebszeit_Heizung_von.ToString,
                        .Taegliche_Betriebszeit_Heizung_bis.ToString, .Raum_Solltemperatur_Heizung.ToString, .Raum_Solltemperatur_Kuehlung.ToString,
                        .Minimaltemperatur_Auslegung_Heizung.ToString, .Maximaltemperatur_Auslegung_Kuehlung.ToString,
                        .Temperaturabsenkung_reduzierter_Betrieb.ToString, .Feuchteanforderung.ToString,
                        .Luftvolumenstrom_personenbezogen.ToString, .Luftvolumenstrom_flaechenbezogen.ToString,
                        .Luftvolumenstrom_Luftwechsel_von.ToString, .Luftvolumenstrom_Luftwechsel_bis.ToString,
                        .Luftvolumenstrom_Luftwechsel_Luft_von.ToString, .Luftvolumenstrom_Luftwechsel_Luft_bis.ToString,
                        .Wartungswert_der_Beleuchtung_erforderlich.ToString, .Hoehe_der_Nutzebene.ToString, .Minderungsfaktor.ToString,
                        .relative_Abwesenheit.ToString, .Raumindex.ToString, .Minderungsfaktor_Betriebszeit.ToString,
                        .Belegungsdichte_gering.ToString, .Belegungsdichte_mittel.ToString, .Belegungsdichte_hoch.ToString,
                        .Intern_Personen_Vollnutzung.ToString, .Intern_Personen_tief.ToString, .Intern_Personen_mittel.ToString,
                        .Intern_Personen_hoch.ToString, .Intern_Waermezufuhr_Personen_tief.ToString, .Intern_Waermezufuhr_Personen_mittel.ToString,
                        .Intern_Waermezufuhr_Personen_hoch.ToString, .Intern_Arbeitshilfen_Vollnutzung.ToString, .Intern_Arbeitshilfen_tief.ToString,
                        .Intern_Arbeitshilfen_mittel.ToString, .Intern_Arbeitshilfen_hoch.ToString, .Intern_Waermezufuhr_Arbeitshilfen_tief.ToString,
                        .Intern_Waermezufuhr_Arbeitshilfen_mittel.ToString, .Intern_Waermezufuhr_Arbeitshilfen_hoch.ToString,
                        .DIN, .keine_Kuehlfunktion_Referenzgebaeude))
                End With
            Next

            ' Each system type below is listed only if it is active and at least one counted zone
            ' uses it. A system that no zone uses gives an area of 0 and is left out.
            For i As Integer = 1 To VB_Anzahl_Anlage_Beleuchtung
                With VB_Beleuchtung(i)
                    ' The same area is computed twice, once as the filter here and once below as
                    ' the printed value. Both calls use the same condition, so they return the
                    ' same number.
                    If .Aktiv And Flaeche_der_Zonen(Function(z) VB_Zonen(z).Beleuchtung_Nr = i) > 0 Then
                        Druck_18599_NWB(0).BeleuchtungList.Add(New Class_Druck_Beleuchtung(.Bezeichnung, .Berechnungsart.ToString, .Praesenzmelder.ToString, .Kontrollsystem.ToString,
                            .Beleuchtungsart_1.ToString, .Beleuchtungsart_2.ToString, .Beleuchtungsart_3.ToString, .Lampenart_1.ToString, .Lampenart_2.ToString, .Lampenart_3.ToString,
                            "", .Referenzanlage.ToString, i, Flaeche_der_Zonen(Function(z) VB_Zonen(z).Beleuchtung_Nr = i), .Berechnungsart, .Bewertungsleistung, .Anteil_1, .Anteil_2, .Anteil_3))
                    End If
                End With
            Next
            For i As Integer = 1 To VB_Anzahl_Anlage_Warmwasser
                ' A zone holds several hot-water system numbers, so Contains checks every slot.
                ' For example, zone A (100 m²) using systems {2, 0, …} and zone B (50 m²) using
                ' {2, 3, …} give system 2 an area of 150 and system 3 an area of 50.
                Dim Flaeche As Single = Flaeche_der_Zonen(Function(z) VB_Zonen(z).Warmwasser_Nr.Contains(i))
                If VB_Warmwasser(i).Aktiv And Flaeche > 0 Then .WarmwasserList.Add(New Class_Druck_Warmwasser(VB_Warmwasser(i).Bezeichnung, Flaeche))
            Next
            For i As Integer = 1 To VB_Anzahl_Anlage_Heizung
                ' Same slot check as for hot water. A zone that lists the same heating system in
                ' two slots still adds its area only once.
                Dim Flaeche As Single = Flaeche_der_Zonen(Function(z) VB_Zonen(z).Heizung_Nr.Contains(i))
                If VB_Heizung(i).Aktiv And Flaeche > 0 Then .HeizungList.Add(New Class_Druck_Heizung(VB_Heizung(i).Bezeichnung, Flaeche))
            Next
            For i As Integer = 1 To VB_Anzahl_Anlage_Luftaufbereitung
                ' Ventilation systems use the same active-and-used filter, but only their name is
                ' printed; the area is used only to decide whether to include them.
                If VB_Luftaufbereitung(i).Aktiv And Flaeche_der_Zonen(Function(z) VB_Zonen(z).Luftaufbereitung_Nr = i) > 0 Then .LueftungList.Add(New Class_Druck_Lueftung(VB_Luftaufbereitung(i).Bezeichnung))
            Next
            For i As Integer = 1 To VB_Anzahl_Anlage_Klima
                With VB_Klima(i)
                    If .Aktiv And Flaeche_der_Zonen(Function(z) VB_Zonen(z).Klima_Nr = i) > 0 Then
                        Druck_18599_NWB(0).KlimaList.Add(New Class_Druck_Klima(.Bezeichnung, .Kuehlsystem_Art.ToString, "", "", .Uebergabe_Verteilung_Kaeltesystem.ToString, .Uebergabe_Art.ToString,
                            .Kaeltemaschine_Art_Direkt.ToString, .Teillastregelung_Direkt.ToString, "", i, Flaeche_der_Zonen(Function(z) VB_Zonen(z).Klima_Nr = i), .Kuehlsystem_Art))
                    End If
                End With
            Next
        End With

        ' Wrapped in a one-element list because SetDataBinding receives an enumerable. The single
        ' entry becomes the root record that AutoMasterMode turns into variables.
        Return New List(Of Class_Druck_18599_NWB) From {Druck_18599_NWB(0)}
    End Function

    ''' <summary>
    ''' Net floor area of the active zones that the condition picks by their number, e.g. those
    ''' served by a system.
    ''' </summary>
    Private Function Flaeche_der_Zonen(ByVal Bedingung As Func(Of Integer, Boolean)) As Single
        ' Starts at 0, so a condition that no zone meets returns 0. The callers read 0 as "system
        ' not used".
        Dim Flaeche As Single = 0
        For z As Integer = 1 To VB_Anzahl_Zonen
            ' The condition is evaluated only for named, active zones, because AndAlso skips it
            ' whenever the filter before it is False.
            If VB_Zonen(z).Bezeichnung <> "" And VB_Zonen(z).Aktiv AndAlso Bedingung(z) Then Flaeche += VB_Zonen(z).Nettoflaeche
        Next
        Return Flaeche
    End Function

    ''' <summary>
    ''' One zone as the zone screen holds it. The choices print as the screen names them; the
    ''' mean U-values and their texts are those the calculation stored in the zone, the KfW
    ''' levels from its BEG values of the same level (the zone overview shows them so). The zone
    ''' holds no value for Charakteristisch_ueber_Gebaeude, which stays False.
    ''' </summary>
    Private Function Zone_anmelden(ByVal z As Integer) As Class_Druck_Zonen
        With VB_Zonen(z)
            ' Each system number is used directly as an index into the global system arrays, so a
            ' slot set to 0 prints the name of entry 0. The Boolean arguments near the end (for
            ' example Beleuchtung_Nr > 0 and Heizung_Nr(0) > 0 through Heizung_Nr(4) > 0) tell the
            ' report which of the five hot-water and five heating slots, and which single systems,
            ' are actually set. The last argument is True exactly when RichtwerteWW_Bezug is 0.
            Return New Class_Druck_Zonen(.Bezeichnung, VB_Zonen_Nutzungsprofil(.Nutzungsprofil_Normal_Nr).Bezeichnung,
                VB_Zonen_Nutzungsprofil(.Nutzungsprofil_WE_Nr).Bezeichnung, .Raum_Solltemperatur.ToString,
                .Mindestaussenluftvolumenstrom.ToString, .Waermezufuhr.ToString, .Bauart.ToString,
                .Konditonierung.ToString, VB_Beleuchtung(.Beleuchtung_Nr).Bezeichnung,
                VB_Warmwasser(.Warmwasser_Nr(0)).Bezeichnung, VB_Warmwasser(.Warmwasser_Nr(1)).Bezeichnung,
                VB_Warmwasser(.Warmwasser_Nr(2)).Bezeichnung, VB_Warmwasser(.Warmwasser_Nr(3)).Bezeichnung,
                VB_Warmwasser(.Warmwasser_Nr(4)).Bezeichnung, VB_Heizung(.Heizung_Nr(0)).Bezeichnung,
                VB_Heizung(.Heizung_Nr(1)).Bezeichnung, VB_Heizung(.Heizung_Nr(2)).Bezeichnung,
                VB_Heizung(.Heizung_Nr(3)).Bezeichnung, VB_Heizung(.Heizung_Nr(4)).Bezeichnung,
                VB_Luftaufbereitung(.Luftaufbereitung_Nr).Bezeichnung, VB_Klima(.Klima_Nr).Bezeichnung,
                .Beleuchtung_WE_eingeschaltet.ToString, .Warmwasser_WE_eingeschaltet.ToString, .Heizung_WE_eingeschaltet.ToString,
                .Luftaufbereitung_WE_eingeschaltet.ToString, .Klima_WE_eingeschaltet.ToString,
                String_Zone_Nachtabschaltung_Nutzungstage(.Nachtabschaltung_Nutzungstage),
                String_Zone_Nachtabschaltung_Nicht_Nutzungstage(.Nachtabschaltung_Nicht_Nutzungstage),
                String_Zone_Fensterlueftung_Art(.Fensterlueftung_Art), String_Zone_Windabschirmungsklasse(.Windabschirmungsklasse),
                String_Zone_Einstufung_der_Dichtheit(.Einstufung_der_Dichtheit), .Nutzungsprofil_Warmwasser.Bezeichnung,
                String_Zone_RichtwerteWW_Bezug(.RichtwerteWW_Bezug), .Nutzungsprofil_Warmwasser.Nutzungsbezogen_Art.ToString,
                .U_Durchschnitt_Opake_Text, .U_Durchschnitt_Transparent_Text, .U_Durchschnitt_Lichtband_Text,
                .U_Durchschnitt_BEG_100_Opake_Text, .U_Durchschnitt_BEG_70_Opake_Text, .U_Durchschnitt_BEG_55_Opake_Text, .U_Durchschnitt_BEG_40_Opake_Text,
                .U_Durchschnitt_BEG_100_Transparent_Text, .U_Durchschnitt_BEG_70_Transparent_Text, .U_Durchschnitt_BEG_55_Transparent_Text, .U_Durchschnitt_BEG_40_Transparent_Text,
                .U_Durchschnitt_BEG_100_Lichtband_Text, .U_Durchschnitt_BEG_70_Lichtband_Text, .U_Durchschnitt_BEG_55_Lichtband_Text, .U_Durchschnitt_BEG_40_Lichtband_Text,
                z, .Bruttoflaeche, .Nettoflaeche, .Nutzflaeche, .Bruttovolumen, .Lueftungsvolumen, .Bauart_Wert,
                .Laenge, .Breite, .Hoehe, .Geschosse, .Sohlenumfang, .Einstufung_der_Dichtheit_Wert,
                .U_Durchschnitt_Opake_zul, .U_Durchschnitt_Opake_vorh, .U_Durchschnitt_Opake_Prozent,
                .U_Durchschnitt_Transparent_zul, .U_Durchschnitt_Transparent_vorh, .U_Durchschnitt_Transparent_Prozent,
                .U_Durchschnitt_Lichtband_zul, .U_Durchschnitt_Lichtband_vorh, .U_Durchschnitt_Lichtband_Prozent,
                .U_Durchschnitt_BEG_100_Opake_zul, .U_Durchschnitt_BEG_100_Opake_Prozent, .U_Durchschnitt_BEG_70_Opake_zul, .U_Durchschnitt_BEG_70_Opake_Prozent,
                .U_Durchschnitt_BEG_55_Opake_zul, .U_Durchschnitt_BEG_55_Opake_Prozent, .U_Durchschnitt_BEG_40_Opake_zul, .U_Durchschnitt_BEG_40_Opake_Prozent,
                .U_Durchschnitt_BEG_100_Transparent_zul, .U_Durchschnitt_BEG_100_Transparent_Prozent, .U_Durchschnitt_BEG_70_Transparent_zul, .U_Durchschnitt_BEG_70_Transparent_Prozent,
                .U_Durchschnitt_BEG_55_Transparent_zul, .U_Durchschnitt_BEG_55_Transparent_Prozent, .U_Durchschnitt_BEG_40_Transparent_zul, .U_Durchschnitt_BEG_40_Transparent_Prozent,
                .U_Durchschnitt_BEG_100_Lichtband_zul, .U_Durchschnitt_BEG_100_Lichtband_Prozent, .U_Durchschnitt_BEG_70_Lichtband_zul, .U_Durchschnitt_BEG_70_Lichtband_Prozent,
                .U_Durchschnitt_BEG_55_Lichtband_zul, .U_Durchschnitt_BEG_55_Lichtband_Prozent, .U_Durchschnitt_BEG_40_Lichtband_zul, .U_Durchschnitt_BEG_40_Lichtband_Prozent,
                .Flaeche_Volumen_durch_Raum, False, .Beleuchtung_Nr > 0, .Warmwasser_Nr(0) > 0,
                .Warmwasser_Nr(1) > 0, .Warmwasser_Nr(2) > 0, .Warmwasser_Nr(3) > 0, .Warmwasser_Nr(4) > 0,
                .Heizung_Nr(0) > 0, .Heizung_Nr(1) > 0, .Heizung_Nr(2) > 0, .Heizung_Nr(3) > 0, .Heizung_Nr(4) > 0,
                .Luftaufbereitung_Nr > 0, .Klima_Nr > 0, .Fassaden_Wind, .Dichtheitspruefung_erfolgt, .RichtwerteWW_Bezug = 0)
        End With
    End Function

End Class
