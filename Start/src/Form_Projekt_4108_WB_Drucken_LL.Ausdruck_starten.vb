' Builds the printed report for the form: it prints a cover page and each section the user
' selected into separate List & Label preview files, then merges them into one file and shows it
' in the preview control. Every section follows the same steps: take the next slot in the parallel
' arrays Datei_Ausgabe, Datei_Vorlage, Datei_Bezeichnung, Datei_Seitennummer and Datei_Seitenzahl,
' record its starting page, print it with Print_4108, read back its page count and advance the
' running page counter. Slot 0 always holds the cover and slot 1 is kept free for the table of
' contents. The table of contents is printed last because it draws on the labels and start pages
' recorded for all sections. The merge appends slots 1 to Anzahl_Druckvorlagen to the cover file
' in slot order.
Imports System
Imports combit.Reporting
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread and shares all its state with other members of the form through
    ''' fields. A failure in any step skips the remaining sections and the merge, shows a message,
    ''' and still starts Timer2.
    ''' </summary>
    Private Sub Ausdruck_starten()
        Try
            ' The wait cursor is set here and is not reset anywhere in this method.
            Cursor.Current = Cursors.WaitCursor

            ' Speicher_zuruecksetzen is called before the first data step, before each section,
            ' and around the merge.
            Speicher_zuruecksetzen()
            '-------------------------------------------------------------------------------------------------------
            ' Listview durchgehen um festzustellen was gedruckt werden soll 
            '-------------------------------------------------------------------------------------------------------
            ListView_Checked_auswerten()


            '-------------------------------------------------------------------------------------------------------
            ' Daten per .NET-ADO-Datensatz zu List & Label übertragen
            '-------------------------------------------------------------------------------------------------------
            Dim Liste_Druck As List(Of Class_Druck_4108) = GetGeneric_Druck_4108()

            ' The whole list is bound with an empty data member, so the list itself is the data
            ' source for every template printed in this run.
            ListLabel_SE.SetDataBinding(Liste_Druck, String.Empty)
            ' AsVariables makes List & Label pass the top-level records as variables instead of a
            ' table, which the templates printed below receive.
            ListLabel_SE.AutoMasterMode = LlAutoMasterMode.AsVariables


            ' Design is cleared before the List & Label setup and before any section is printed.
            Design = False

            '-------------------------------------------------------------------------------------------------------
            ' Erstellt die Vorlage von LABEL
            '-------------------------------------------------------------------------------------------------------
            ListLabel_anmelden()

            '-------------------------------------------------------------------------------------------------------
            ' Alle Ausdruckvorlagen 
            '-------------------------------------------------------------------------------------------------------
            Anzahl_Seiten = 0

            ' Bildnummer goes into every temp file name written in this run, so these files get
            ' different names from the previous run's files, which the preview control may still
            ' have open.
            VB_Version.Bildnummer += 1


            '---Neu schreiben hier Deckblatt
            '-------------------------------------------------------------------------------------------------------

            Text_Druckvorgang.Text = "Deckblatt wird gedruckt."
            ' Slot 0 is reserved for the cover, and the merged document is written into the
            ' cover's file.
            Anzahl_Druckvorlagen = 0
            Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Deckblatt_" & VB_Version.Bildnummer & ".ll"
            ' Building type 3 selects the Anbau cover template and type 4 selects the
            ' Bauteilnachweis cover; any other value gets the standard cover.
            If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Deckblatt_Anbau.lst"
            ElseIf VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
                ' Sonder DIN bzw. Bauteilnachweis
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Deckblatt_Bauteilnachweis.lst"
            Else
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Deckblatt.lst"
            End If
            Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Deckblatt"
            ' The cover starts at page 0, and every template gets its start page through the
            ' Allgemein.Seitenzahl variable set just before it prints.
            Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
            ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
            Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
            ' Print_Seitenzahl reads the page count back from the file that was just written, and
            ' CDbl converts it before it is added to the running total.
            Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
            Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            ' One extra page is added for the table of contents. For example, a one-page cover
            ' gives 0 + 1 + 1 = 2, so the first section starts at page 2 and the table of contents
            ' is expected to fill page 1.
            Anzahl_Seiten += 1
            ' Moving the counter to 1 here, while the sections below increment before they write,
            ' keeps slot 1 free for the table of contents. The first printed section therefore
            ' lands in slot 2.
            Anzahl_Druckvorlagen += 1

            '--------------------------------------------------------------------------------------------------------
            ' Vorbemerkung     
            Speicher_zuruecksetzen()
            ' The section prints only if it is selected for the printout and the project flag for
            ' printing the preliminary remark is also set.
            If VB_Version.Ausdruck.Vorbemerkung Then
                If VB_Allgemein.Vorbemerkung_Ausdruck Then
                    '-------------------------------------------------------------------------------------------------------
                    ' Vorbemerkung     
                    '-------------------------------------------------------------------------------------------------------
                    Text_Druckvorgang.Text = "Vorbemerkung wird gedruckt."


                    ' Each section takes the next slot before writing to it, so sections that are
                    ' not selected leave no gaps. For example, with only this section and
                    ' Ergebnisse selected, they occupy slots 2 and 3, and Anzahl_Druckvorlagen
                    ' ends at 3.
                    Anzahl_Druckvorlagen += 1
                    Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Vorbemerkung_" & VB_Version.Bildnummer & ".ll"
                    Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Vorbemerkung.lst"
                    Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Vorbemerkung"
                    ' This section's start page is recorded before its own pages are added. For
                    ' example, if Anzahl_Seiten is 2 and this section has 3 pages, it starts at 2
                    ' and the next section starts at 5.
                    Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                    ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                    Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                    Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                    Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
                End If
            End If
            '-------------------------------------------------------------------------------------------------------
            ' Projektdaten
            '-------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            ' Projektdaten, like most sections below, depends only on its own VB_Version.Ausdruck
            ' flag.
            If VB_Version.Ausdruck.Projektdaten Then
                Text_Druckvorgang.Text = "Projektdaten werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Projektdaten_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Projektdaten.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Projektdaten"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))

            End If

            '--------------------------------------------------------------------------------------------------------
            ' Ergebnisse
            '---------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            ' Results follow project data in the printed order, because slot order sets both the
            ' merge order and the page numbering.
            If VB_Version.Ausdruck.Ergebnisse Then
                Text_Druckvorgang.Text = "Ergebnisse werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Ergebnisse_" & VB_Version.Bildnummer & ".ll"
                ' Only building type 3 has a separate results template; type 4 uses the standard
                ' one here, unlike the cover.
                If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then
                    Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Ergebnisse_Anbau.lst"
                Else
                    Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Ergebnisse.lst"
                End If

                ' Datei_Bezeichnung holds the text recorded as this section's label, which can
                ' differ from the section name in the status text and file names, as here.
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Randbedingungen/Ergebnisse"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If

            '-------------------------------------------------------------------------------------------------------
            ' Ergebnisgrafiken
            '-------------------------------------------------------------------------------------------------------

            Speicher_zuruecksetzen()
            ' The graphics section is labelled Auswertung rather than after its template name.
            If VB_Version.Ausdruck.Ergebnisgrafiken Then
                Text_Druckvorgang.Text = "Ergebnisgrafiken werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Ergebnisgrafiken_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Ergebnisgrafiken.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Auswertung"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If

            '-------------------------------------------------------------------------------------------------------
            ' Strom Eingabe erneuerbare Energien
            '--------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            ' The output file name carries Bildnummer, just like the cover's, so all parts of one
            ' run share the same suffix.
            If VB_Version.Ausdruck.Strom_P5 Then
                Text_Druckvorgang.Text = "Erneuerbare Energien werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Strom_P5_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Strom_P5.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Strom aus erneuerbaren Energien"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If
            '-------------------------------------------------------------------------------------------------------
            ' Bauteile Übersicht
            '--------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            ' From here on, each block repeats the same slot, print and count pattern; only the
            ' flag, file names and label change.
            If VB_Version.Ausdruck.Bauteile_Uebersicht Then
                Text_Druckvorgang.Text = "Bauteilübersicht wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Bauteile_Uebersicht_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteile_Uebersicht.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Bauteile Übersicht"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If
            '-------------------------------------------------------------------------------------------------------
            ' Bauteilnachweis
            '--------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            ' Bauteilnachweis is printed as a section of its own, separate from the
            ' Bauteilnachweis cover chosen for building type 4.
            If VB_Version.Ausdruck.Bauteilnachweis Then

                Text_Druckvorgang.Text = "Bauteilnachweis wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Bauteilnachweis_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteilnachweis.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Bauteilnachweis"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If

            '--------------------------------------------------------------------------------------------------------
            ' Bauteile_Detail
            '--------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()


            ' Detailed component pages come after the overview and the proof, following the block
            ' order.
            If VB_Version.Ausdruck.Bauteile_Detail Then
                Text_Druckvorgang.Text = "Bauteildetails werden gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Bauteile_Detail_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteile_Detail.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Bauteile Detailliert"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If
            '-------------------------------------------------------------------------------------------------------

            '--------------------------------------------------------------------------------------------------------
            ' Mindestwärmeschutz
            '--------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()

            ' The label names the standard part explicitly, and that label text is what gets
            ' recorded for this section.
            If VB_Version.Ausdruck.Mindestwaermeschutz Then

                Text_Druckvorgang.Text = "Mindestwärmeschutz wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Bauteile_Mindestwaermeschutz_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteile_Mindestwaermeschutz.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Mindestwärmeschutz DIN 4108-2"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If

            '-------------------------------------------------------------------------------------------------------
            ' Versorgungsbereich Warmwasser, Heizung, Lüftung
            '-------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            If VB_Version.Ausdruck.Warmwasser Or VB_Version.Ausdruck.Heizung Or VB_Version.Ausdruck.Lueftung Then
            End If

            Speicher_zuruecksetzen()
            ' Hot water, heating and ventilation are independent blocks; any combination can be
            ' printed, and each one that is takes its own slot.
            If VB_Version.Ausdruck.Warmwasser Then
                Text_Druckvorgang.Text = "Versorgungsbereich Warmwasser wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Warmwasser_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Warmwasser.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Warmwasser"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If
            '-----------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            ' Heating follows hot water, so when both are selected heating's start page is hot
            ' water's start page plus hot water's page count.
            If VB_Version.Ausdruck.Heizung Then
                Text_Druckvorgang.Text = "Versorgungsbereich Heizung wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Heizung_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Heizung.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Heizung"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If
            '-----------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            ' Ventilation is the last of the three supply-area blocks.
            If VB_Version.Ausdruck.Lueftung Then
                Text_Druckvorgang.Text = "Versorgungsbereich Lüftung wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Lueftung_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Lueftung.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Lüftung"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If
            '------------------------------------------------------------------------------------------------'
            ' Klima
            '-------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            ' This block sets no status text, so the label keeps showing the previous section's
            ' message while the climate pages print.
            If VB_Version.Ausdruck.Klima Then
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Klima_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Klima.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Klima"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If

            '--------------------------------------------------------------------------------------------------------
            ' Erneuerbaren Energien
            '-------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()

            ' The label for this section comes from a setting passed through MySprache rather than
            ' from a literal.
            If VB_Version.Ausdruck.EEWarmeG Then
                Text_Druckvorgang.Text = "Eneuerbare Energien wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_EEWarmeG_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_EEWarmeG.lst"
                ' Since the label is built at run time, its text depends on the setting value and
                ' on MySprache's result.
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If

            '-------------------------------------------------------------------------------------------------------
            ' Sommerlicher Wärmeschutz
            '-------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()

            ' Both conditions are evaluated, because And does not short-circuit; the section is
            ' skipped when no rooms are recorded, even if it is selected.
            If VB_Version.Ausdruck.Sommerlicher_Waermeschutz And VB_Sommerlicher_Waermeschutz.Anzahl_Raeume > 0 Then
                Text_Druckvorgang.Text = "Sommerlicher Wärmeschutz wird gedruckt."
                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Sommerlicher_Waermeschutz_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Sommerlicher_Waermeschutz.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "Sommerlicher Wärmeschutz"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))
            End If


            '--------------------------------------------------------------------------------------------------------
            ' Uebersicht_der_Normen
            '--------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()

            ' Norms overview is the last selectable section, so its pages come last in the merged
            ' document.
            If VB_Version.Ausdruck.Uebersicht_der_Normen Then

                Text_Druckvorgang.Text = "Übersicht der Normen wird gedruckt."

                Anzahl_Druckvorlagen += 1
                Datei_Ausgabe(Anzahl_Druckvorlagen) = VB_Version.DatenPfadTemp & "\temp\Druck_Normen_" & VB_Version.Bildnummer & ".ll"
                Datei_Vorlage(Anzahl_Druckvorlagen) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Normen.lst"
                Datei_Bezeichnung(Anzahl_Druckvorlagen) = "DIN Normen"
                Datei_Seitennummer(Anzahl_Druckvorlagen) = Anzahl_Seiten
                ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", Anzahl_Seiten)
                Print_4108(Datei_Vorlage(Anzahl_Druckvorlagen), Datei_Ausgabe(Anzahl_Druckvorlagen))
                Datei_Seitenzahl(Anzahl_Druckvorlagen) = Print_Seitenzahl(Datei_Ausgabe(Anzahl_Druckvorlagen))
                Anzahl_Seiten += CDbl(Datei_Seitenzahl(Anzahl_Druckvorlagen))

            End If


            '-------------------------------------------------------------------------------------------------------
            ' Ende Dokumente 
            '-------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            '--------------------------------------------------------------------------------------------------------
            Speicher_zuruecksetzen()
            '-------------------------------------------------------------------------------------------------------
            ' Inhaltsverzeichnis
            '-------------------------------------------------------------------------------------------------------
            Text_Druckvorgang.Text = "Inhaltsverzeichnis wird erstellt und gedruckt."
            ' The table of contents goes into reserved slot 1 at the end, once the arrays hold the
            ' label and start page of every printed section.
            Datei_Ausgabe(1) = VB_Version.DatenPfadTemp & "\temp\Druck_Inhaltsverzeichnis_" & VB_Version.Bildnummer & ".ll"
            Datei_Vorlage(1) = VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Inhaltsverzeichnis.lst"
            Datei_Bezeichnung(1) = "Inhaltsverzeichnis"
            ' The table of contents gets 0 as its page variable, while its recorded start page is
            ' 1, the page reserved after the cover.
            ListLabel_SE.Variables.Add("Allgemein.Seitenzahl", 0)
            Datei_Seitennummer(1) = 1
            ' Print_Inhaltsverzeichnis_4108 is used here instead of Print_4108, and no page count
            ' is read back, because the running total already counted one page for it.
            Print_Inhaltsverzeichnis_4108(Datei_Vorlage(1), Datei_Ausgabe(1))

            '-------------------------------------------------------------------------------------------------------
            ' Vorschau starten
            '-------------------------------------------------------------------------------------------------------

            Text_Druckvorgang.Text = "Seiten werden zusammengestellt."
            Speicher_zuruecksetzen()
            ' The cover file is opened with False as the second argument because it is the file
            ' that receives the appended parts; after the merge it holds the whole document.
            Dim f2 As PreviewFile = New PreviewFile(Datei_Ausgabe(0), False)

            Dim i As Integer
            ' Slots 1 through Anzahl_Druckvorlagen hold the table of contents followed by the
            ' printed sections. If no section was selected, the counter is still 1, so only the
            ' table of contents is appended.
            For i = 1 To Anzahl_Druckvorlagen
                ' The Using block releases each part file right after it has been appended.
                Using Teil As New PreviewFile(Datei_Ausgabe(i))
                    f2.Append(Teil)
                End Using
            Next i
            f2.Dispose()
            f2.Close()
            ' The preview control is pointed at the cover file, which now holds the merged
            ' document.
            PreviewControl.FileName = Datei_Ausgabe(0)
            Speicher_zuruecksetzen()

            ' Timer2 is started both here and in the error path, so its work runs whether or not
            ' the printout succeeded.
            Timer2.Start()


        Catch ex As Exception
            ' The message shows the exception text after the fixed German notice; sections printed
            ' before the failure are not merged or shown.
            MsgBox("Bei der Erstellung der Druckseiten hat es einen Fehler gegeben. Bitte Aktualisieren Sie den Ausdruck nochmals." & vbCr & vbCr & ex.Message)
            Timer2.Start()
        End Try
    End Sub
End Class
