' Builds the whole printed report for this form with List & Label (combit.Reporting). It prints a
' cover sheet, then each optional section whose flag in VB_Version.Ausdruck is set, then a table
' of contents, each from its own .lst template into its own temporary .ll preview file. Parallel
' arrays indexed by a running slot number hold each part's output path, template path, title,
' start page and page count, and Anzahl_Seiten carries the running page total. Slot 0 is the
' cover, slot 1 is kept free for the table of contents, and sections fill slots 2 upward in a
' fixed order. At the end every part is appended to the cover file, and that merged file is loaded
' into PreviewControl.
Imports combit.Reporting

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one complete print pass: it prints every part, merges them and shows the result, and
    ''' reports any exception in a message box instead of passing it on.
    ''' </summary>
    Private Sub Ausdruck_starten()
        Try
            Cursor.Current = Cursors.WaitCursor
            Speicher_zuruecksetzen()
            ListView_Checked_auswerten()
            ' The list built here is the data source for every template printed below, so it is
            ' fetched once, after ListView_Checked_auswerten has run.
            Dim Liste_Druck As List(Of Class_Druck_18599_WB) = GetGeneric_Druck_18599_WB()
            ' An empty data member binds the list itself as the root data source of the ListLabel
            ' component.
            ListLabel.SetDataBinding(Liste_Druck, String.Empty)
            ' AsVariables makes List & Label pass the master record's fields to the templates as
            ' variables rather than as a table.
            ListLabel.AutoMasterMode = LlAutoMasterMode.AsVariables
            Design = False
            ListLabel_anmelden()

            ' Anzahl_Seiten is the running page total, and each part's start page is read from it
            ' before the part is printed.
            Anzahl_Seiten = 0
            ' Bildnummer goes into every temporary file name of this run, so raising it gives this
            ' pass file names different from those of the previous pass.
            VB_Version.Bildnummer += 1
            Text_Druckvorgang.Text = "Deckblatt wird gedruckt."
            Anzahl_Druckvorlagen = 0
            ' The cover always takes slot 0, and its output file later becomes the merged document
            ' shown in the preview.
            Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Deckblatt_" & VB_Version.Bildnummer & ".ll"
            Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Deckblatt.lst"
            Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Deckblatt"
            ' The cover's start page is 0, because Anzahl_Seiten was just reset.
            Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
            ' Each template receives its start page through the variable Allgemein.Seitenzahl,
            ' which is set again right before each print.
            ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)

            ' Each part follows the same order: print the template to its .ll file, then read the
            ' page count back from that file, then add it to the running total, so the next part's
            ' start page is known before it is printed.
            Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
            Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
            Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            ' This extra page is held for the table of contents in slot 1, which later start pages
            ' count as exactly one page. Example: a 2-page cover gives 0 + 2 + 1 = 3, so the first
            ' section after it starts at page 3.
            Anzahl_Seiten += 1
            ' The slot counter now stands at 1. Each section below raises it before filling its
            ' slot, so the first printed section lands in slot 2 and slot 1 stays free for the
            ' table of contents.
            Anzahl_Druckvorlagen += 1

            Speicher_zuruecksetzen()
            ' The preliminary remark needs two flags: the print option in VB_Version.Ausdruck and
            ' the project's own Vorbemerkung_Ausdruck setting.
            If VB_Version.Ausdruck.Vorbemerkung Then
                If VB_Allgemein.Vorbemerkung_Ausdruck = True Then
                    Text_Druckvorgang.Text = "Vorbemerkung wird gedruckt."
                    ' Raising the counter first means Anzahl_Druckvorlagen always ends as the
                    ' index of the last filled slot, which is the upper bound of the merge loop.
                    Anzahl_Druckvorlagen += 1
                    Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Vorbemerkung_" & VB_Version.Bildnummer & ".ll"
                    Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Vorbemerkung.lst"
                    Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Vorbemerkung"
                    Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                    ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                    Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                    Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                    ' Unlike the cover, no reserved page is added here; the running total simply
                    ' grows by this part's page count. Example: start 3 plus 4 pages gives the
                    ' next section a start page of 7.
                    Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
                End If
            End If

            Speicher_zuruecksetzen()
            ' A disabled section takes no slot and adds no pages, so later sections move up one
            ' slot and keep continuous page numbers.
            If VB_Version.Ausdruck.Projektdaten Then
                Text_Druckvorgang.Text = "Projektdaten werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Projektdaten_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Projektdaten.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Projektdaten"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Ergebnisse Then
                Text_Druckvorgang.Text = "Ergebnisse werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Ergebnisse_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Ergebnisse.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Randbedingungen/Ergebnisse"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Ergebnisgrafiken Then
                Text_Druckvorgang.Text = "Ergebnisgrafiken werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Ergebnisgrafiken_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Ergebnisgrafiken.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Auswertung"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            ' This section and the EEWarmeG section below both show "Erneuerbare Energien" in the
            ' status text, but they use different templates and output files.
            If VB_Version.Ausdruck.Strom_P5 Then
                Text_Druckvorgang.Text = "Erneuerbare Energien werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Strom_P5_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Strom_P5.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Strom aus erneuerbaren Energien"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Warmwasser Then
                Text_Druckvorgang.Text = "Versorgungsbereich Warmwasser wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Warmwasser_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Warmwasser.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Warmwasser"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Heizung Then
                Text_Druckvorgang.Text = "Versorgungsbereich Heizung wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Heizung_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Heizung.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Heizung"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Lueftung Then
                Text_Druckvorgang.Text = "Versorgungsbereich Lüftung wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Lueftung_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Lueftung.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Luftaufbereitung"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Klima Then
                Text_Druckvorgang.Text = "Versorgungsbereich Kühlung wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Klima_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Klima.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Kühlung"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            ' With all 16 optional sections enabled, the slot counter reaches 17, so every Datei_
            ' array must hold indices 0 through 17.
            If VB_Version.Ausdruck.Bauteile_Uebersicht Then
                Text_Druckvorgang.Text = "Bauteilübersicht wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Bauteile_Uebersicht_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteile_Uebersicht.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Bauteile Übersicht"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Bauteile_Detail Then
                Text_Druckvorgang.Text = "Bauteildetails werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Bauteile_Detail_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteile_Detail.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Bauteile Detailliert"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Mindestwaermeschutz Then
                Text_Druckvorgang.Text = "Mindestwärmeschutz wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Bauteile_Mindestwaermeschutz_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteile_Mindestwaermeschutz.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Mindestwärmeschutz DIN 4108-2"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()

            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Nutzungsrandbedingungen Then
                Text_Druckvorgang.Text = "Nutzungsrandbedingungen werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Nutzungsrandbedingungen_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Nutzungsrandbedingungen.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Nutzungsrandbedingungen"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            ' The title of this section is not a fixed text; it is looked up through MySprache
            ' from the setting Beschriftung_Erneuerbare_Energien.
            If VB_Version.Ausdruck.EEWarmeG Then
                Text_Druckvorgang.Text = "Erneuerbare Energien wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_EEWarmeG_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_EEWarmeG.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            ' This section is printed only if its flag is set and at least one room exists. VB's
            ' And evaluates both operands here.
            If VB_Version.Ausdruck.Sommerlicher_Waermeschutz And VB_Sommerlicher_Waermeschutz.Anzahl_Raeume > 0 Then
                Text_Druckvorgang.Text = "Sommerlicher Wärmeschutz wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Sommerlicher_Waermeschutz_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Sommerlicher_Waermeschutz.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Sommerlicher Wärmeschutz"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            Speicher_zuruecksetzen()
            ' The standards overview is the last section, so it takes the highest slot and is
            ' appended last.
            If VB_Version.Ausdruck.Uebersicht_der_Normen Then
                Text_Druckvorgang.Text = "Übersicht der Normen wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Normen_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Normen.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "DIN Normen"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_18599_WB(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += Datei_Seitenzahl(Anzahl_Druckvorlagen)
            End If

            ' The table of contents is printed after all sections, so the titles and start pages
            ' of every filled slot are already in the arrays.
            Speicher_zuruecksetzen()
            Text_Druckvorgang.Text = "Inhaltsverzeichnis wird erstellt und gedruckt."
            ' Slot 1 is filled directly and Anzahl_Druckvorlagen is left unchanged, so the merge
            ' loop still ends at the last section.
            Datei_Ausgabe(1) = VB_Version.DatenPfadTemp & "\temp\Druck_Inhaltsverzeichnis_" & VB_Version.Bildnummer & ".ll"
            Datei_Vorlage(1) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Inhaltsverzeichnis.lst"
            Datei_Bezeichnung(1) = "Inhaltsverzeichnis"
            ' The table of contents gets 0 as its Allgemein.Seitenzahl value, while its own
            ' entry's start page is set to the fixed value 1.
            ListLabel.Variables.Add("Allgemein.Seitenzahl", 0)
            Datei_Seitennummer(1) = 1
            ' This uses a separate print routine from the sections, and writes into the slot-1
            ' output file.
            Print_Inhaltsverzeichnis_18599_WB(Datei_Vorlage(1), Datei_Ausgabe(1))

            Text_Druckvorgang.Text = "Seiten werden zusammengestellt."
            Speicher_zuruecksetzen()
            ' Opens the cover's output file with the read-only argument False, so the appends
            ' below write into that file. After the loop it holds the whole report.
            Dim doc As New PreviewFile(Datei_Ausgabe(0), False)
            ' Starting at 1 appends the table of contents first and then the sections in slot
            ' order. If no section was printed, the counter is 1 and only the table of contents is
            ' appended.
            For i As Integer = 1 To Anzahl_Druckvorlagen
                ' A slot whose output file does not exist is skipped, so a part that produced no
                ' file leaves no gap and causes no error in the merge.
                If System.IO.File.Exists(Datei_Ausgabe(i)) = True Then
                    ' Each part file is opened only long enough to append it, and the Using block
                    ' releases it right away.
                    Using teil As New PreviewFile(Datei_Ausgabe(i))
                        doc.Append(teil)
                    End Using
                End If
            Next
            doc.Dispose()
            doc.Close()
            ' The preview shows slot 0's file, which now holds the merged pages rather than the
            ' cover alone.
            PreviewControl.FileName = Datei_Ausgabe(0)
            Speicher_zuruecksetzen()
            ' Timer2 is started on both the success path and the error path, so whatever it
            ' triggers runs after every print pass.
            Timer2.Start()
        Catch ex As Exception
            ' Any exception from printing, page counting or merging ends the pass here. The user
            ' sees the exception text and is asked to refresh the printout.
            MsgBox("Bei der Erstellung der Druckseiten hat es einen Fehler gegeben. Bitte Aktualisieren Sie den Ausdruck nochmals." & vbCr & vbCr & ex.Message)
            Timer2.Start()
        End Try
    End Sub
End Class
