' Handles the actions of the central MDI window that open files, child windows and documents. Four
' routines load or save the ventilation and plant-engineering data through file dialogs, and only
' when Wohnbau_Allgemein.Energiegesetz is 2, 3, 7, 9, 11 or 13. Loading closes every child window,
' reads the file, recalculates with Alles_Berechnen and then opens the results window. Most other
' routines follow one pattern: store the current MDI width in VB_Version, show the wait cursor,
' attach a form to this window as MDI parent, set its caption, then show and focus it. Two
' routines choose a form or a message from VB_Version.Typ and the stored law and funding settings,
' and the last hands a document file to the operating system to open.
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography

Partial Public Class Form_Zentrale_2
    Inherits Form

    ''' <summary>
    ''' Loads a ventilation (.EnLT) file. If the Energiegesetz value is not in the Case list, the
    ''' method ends without a dialog or a message. For example, 8 does nothing and 9 shows the
    ''' dialog. On Cancel nothing is closed or recalculated, so the open windows and the current
    ''' data stay as they were.
    ''' </summary>
    Private Sub Aktion_Form_Lueftung_WB_Laden()

        'Standardberechnung Wohnbau für lüftungstechnische Anlagen

        Dim Oeffnen_Dialog_4108 As New OpenFileDialog()

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            ' All four load and save routines here are gated by the same six values, so the lists
            ' must be changed together if the supported set changes.
            Case 2, 3, 7, 9, 11, 13

                'Startverzeichnis
                Oeffnen_Dialog_4108.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden

                'Prüfeigenschaften
                Oeffnen_Dialog_4108.CheckFileExists = True
                ' Together with CheckFileExists, this means the dialog only returns OK for a file
                ' that exists. Lueftung_4108_XML_Laden therefore receives a path that existed when
                ' the dialog closed.
                Oeffnen_Dialog_4108.CheckPathExists = True

                'Dateierweiterung
                Oeffnen_Dialog_4108.DefaultExt = "EnLT"

                'Sonstige Eigenschaften
                Oeffnen_Dialog_4108.DereferenceLinks = True
                ' With Multiselect off, FileName holds exactly one path.
                Oeffnen_Dialog_4108.Multiselect = False

                'Datei lesen
                Oeffnen_Dialog_4108.RestoreDirectory = True
                ' RestoreDirectory, set just above, makes the dialog put the process's current
                ' directory back after it closes, so relative paths used elsewhere are not moved
                ' by the user's browsing.
                Oeffnen_Dialog_4108.ShowHelp = False
                Oeffnen_Dialog_4108.ShowReadOnly = False
                Oeffnen_Dialog_4108.ReadOnlyChecked = False
                Oeffnen_Dialog_4108.ValidateNames = True
                ' A filter is a description|pattern pair. There is only one pair, and FilterIndex
                ' is 1-based, so index 1 selects it and only .EnLT files are listed.
                Oeffnen_Dialog_4108.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) + "|*.EnLT"
                ' After OK, the order of the following steps matters. Child windows are closed
                ' before the file is read, Alles_Berechnen runs on the loaded values, and only
                ' then is the results window opened, so it shows figures derived from the new
                ' file.
                Oeffnen_Dialog_4108.FilterIndex = 1

                'Dialogtext
                Oeffnen_Dialog_4108.Title = MySprache(My.Settings.Meldung_Laden_Titel)

                'Dialog Aufrufen
                If Oeffnen_Dialog_4108.ShowDialog = DialogResult.OK Then

                    'Alle Formulare admininstrativ schließen.
                    Alle_MDI_Formulare_Zentrale_Schliessen()

                    'Profil aufrufen
                    Lueftung_4108_XML_Laden(Oeffnen_Dialog_4108.FileName, 0)

                    '--------------------------------------------------------------------------------------------------

                    Alles_Berechnen()

                    '--------------------------------------------------------------------------------------------------

                    Aktion_Form_Ergebnisse_4108()

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Saves the ventilation data to an .EnLT file behind the same Energiegesetz gate. Unlike
    ''' loading, it closes no windows and opens no results window.
    ''' </summary>
    Private Sub Aktion_Form_Lueftung_WB_Speichern()

        'Standardberechnung Wohnbau lüftungstechnische Anlagen

        'SaveFileDialog instanzieren
        Dim Speichern_Dialog_4108 As New SaveFileDialog()

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case 2, 3, 7, 9, 11, 13

                'Startverzeichnis
                Speichern_Dialog_4108.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern

                'Prüfeigenschaften
                Speichern_Dialog_4108.AddExtension = True
                ' AddExtension together with DefaultExt appends .EnLT when the typed name has no
                ' extension.
                Speichern_Dialog_4108.CheckPathExists = True

                'Zwang nicht vorhandene Dateien anzulegen
                Speichern_Dialog_4108.CreatePrompt = False

                'Vorhandene Dateien überschreiben
                Speichern_Dialog_4108.OverwritePrompt = True
                ' With OverwritePrompt on, choosing an existing file asks for confirmation first.
                ' Because CreatePrompt is off, a new name is accepted without any question.
                Speichern_Dialog_4108.ValidateNames = True

                'Hilfe anzeigen
                Speichern_Dialog_4108.ShowHelp = False

                'Default Dateierweiterung
                Speichern_Dialog_4108.DefaultExt = "EnLT"
                ' The suggested file name is the localized label from MySprache plus the
                ' extension, so it changes with the interface language.
                Speichern_Dialog_4108.FileName = (MySprache(My.Settings.Beschriftung_Lueftung) + ".EnLT").ToString
                Speichern_Dialog_4108.Filter = MySprache(My.Settings.Beschriftung_Datei) + "|*.EnLT"
                Speichern_Dialog_4108.FilterIndex = 1

                'Dialogtext
                Speichern_Dialog_4108.Title = MySprache(My.Settings.Meldung_Speichern_Titel)

                'Dialog ausführen
                If Speichern_Dialog_4108.ShowDialog() = DialogResult.OK Then
                    ' The file is written before Alles_Berechnen runs, so it holds the data as it
                    ' stood when the user confirmed. There is no Try here, so an exception while
                    ' writing reaches the caller and the recalculation is skipped.
                    Lueftung_4108_XML_Speichern(Speichern_Dialog_4108.FileName, 0)

                    '--------------------------------------------------------------------------------------------------

                    'Berechnung
                    Alles_Berechnen()

                    '--------------------------------------------------------------------------------------------------

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Works the same way as the ventilation loader, but for .EnAN files read by
    ''' Anlage_4108_XML_Laden. Both loaders start in
    ''' VB_Konstante.Verzeichnisse.Anlagentechnik_Laden.
    ''' </summary>
    Private Sub Aktion_Form_Anlage_WB_Laden()

        'Standardberechnung Wohnbau Anlagentechnik
        Dim Oeffnen_Dialog_4108 As New OpenFileDialog()

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case 2, 3, 7, 9, 11, 13

                'Startverzeichnis
                Oeffnen_Dialog_4108.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden

                'Prüfeigenschaften
                Oeffnen_Dialog_4108.CheckFileExists = True
                Oeffnen_Dialog_4108.CheckPathExists = True

                'Dateierweiterung
                Oeffnen_Dialog_4108.DefaultExt = "EnAN"

                'Sonstige Eigenschaften
                Oeffnen_Dialog_4108.DereferenceLinks = True
                Oeffnen_Dialog_4108.Multiselect = False

                'Datei lesen
                Oeffnen_Dialog_4108.RestoreDirectory = True
                Oeffnen_Dialog_4108.ShowHelp = False
                Oeffnen_Dialog_4108.ShowReadOnly = False
                Oeffnen_Dialog_4108.ReadOnlyChecked = False
                Oeffnen_Dialog_4108.ValidateNames = True
                ' Only .EnAN files are listed, so ventilation files in the same folder stay hidden
                ' from this dialog.
                Oeffnen_Dialog_4108.Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) + "|*.EnAN"
                Oeffnen_Dialog_4108.FilterIndex = 1

                'Dialogtext
                Oeffnen_Dialog_4108.Title = MySprache(My.Settings.Meldung_Laden_Titel)

                'Dialog Aufrufen
                If Oeffnen_Dialog_4108.ShowDialog = DialogResult.OK Then

                    'Alle Formulare admininstrativ schließen.
                    Alle_MDI_Formulare_Zentrale_Schliessen()

                    'Profil aufrufen
                    Anlage_4108_XML_Laden(Oeffnen_Dialog_4108.FileName, 0)

                    '--------------------------------------------------------------------------------------------------

                    Alles_Berechnen()

                    '--------------------------------------------------------------------------------------------------

                    Aktion_Form_Ergebnisse_4108()

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Saves the plant-engineering data as .EnAN, with the same gate and step order as the
    ''' ventilation save.
    ''' </summary>
    Private Sub Aktion_Form_Anlage_WB_Speichern()

        'Standardberechnung Wohnbau Anlagentechnik

        'SaveFileDialog instanzieren
        Dim Speichern_Dialog_4108 As New SaveFileDialog()

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case 2, 3, 7, 9, 11, 13

                'Startverzeichnis
                Speichern_Dialog_4108.InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern

                'Prüfeigenschaften
                Speichern_Dialog_4108.AddExtension = True
                Speichern_Dialog_4108.CheckPathExists = True

                'Zwang nicht vorhandene Dateien anzulegen
                Speichern_Dialog_4108.CreatePrompt = False

                'Vorhandene Dateien überschreiben
                Speichern_Dialog_4108.OverwritePrompt = True
                Speichern_Dialog_4108.ValidateNames = True

                'Hilfe anzeigen
                Speichern_Dialog_4108.ShowHelp = False

                'Default Dateierweiterung
                Speichern_Dialog_4108.DefaultExt = "EnAN"
                ' The default name comes from the localized plant-engineering label. It opens in
                ' Anlagentechnik_Speichern, the same folder the ventilation save starts in.
                Speichern_Dialog_4108.FileName = (MySprache(My.Settings.Beschriftung_Anlagentechnik) + ".EnAN").ToString
                Speichern_Dialog_4108.Filter = MySprache(My.Settings.Beschriftung_Datei) + "|*.EnAN"
                Speichern_Dialog_4108.FilterIndex = 1

                'Dialogtext
                Speichern_Dialog_4108.Title = MySprache(My.Settings.Meldung_Speichern_Titel)

                'Dialog ausführen
                If Speichern_Dialog_4108.ShowDialog() = DialogResult.OK Then
                    ' As with the ventilation save, writing happens first and Alles_Berechnen runs
                    ' only if writing returned normally.
                    Anlage_4108_XML_Speichern(Speichern_Dialog_4108.FileName, 0)

                    '--------------------------------------------------------------------------------------------------

                    'Berechnung
                    Alles_Berechnen()

                    '--------------------------------------------------------------------------------------------------

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Opens the usage-profile overview. The form is referenced by its class name, which in VB
    ''' means the project's default instance. Repeated calls therefore bring the same window forward
    ''' instead of opening a second one, and a closed window is recreated on the next access.
    ''' </summary>
    Private Sub Aktion_Form_Nutzungsprofile()

        ' The width from MDI_Breite is stored in the shared VB_Version.MDI_Breite before the form
        ' is shown, so anything reading that field during Show already sees the current width.
        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Allgemeines_Nutzungsprofile_Uebersicht.MdiParent = Me

        'Programmtitel
        Form_Allgemeines_Nutzungsprofile_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Nutzungsprofile)

        'Formular anzeigen
        Form_Allgemeines_Nutzungsprofile_Uebersicht.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Allgemeines_Nutzungsprofile_Uebersicht.Select()

    End Sub

    ''' <summary>
    ''' Unlike the overview, this creates a new Form_Allgemeines_Nutzungsprofil_Wohnbau on every
    ''' call and passes Typ to its constructor unchecked. Several profile windows can therefore be
    ''' open at once.
    ''' </summary>
    Private Sub Aktion_Form_Nutzungsprofil_WB(ByVal Typ As Integer)

        'Version anpassung
        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'Instanz erstellen
        Dim Temp_Form_Nutzungsprofile_WB As New Form_Allgemeines_Nutzungsprofil_Wohnbau(Typ)

        'MDI-Eltern festlegen
        Temp_Form_Nutzungsprofile_WB.MdiParent = Me

        'Programmtitel
        Temp_Form_Nutzungsprofile_WB.Text = MySprache(My.Settings.Beschriftung_Nutzungsprofil)

        'Formular anzeigen
        Temp_Form_Nutzungsprofile_WB.Show()

        'Formular in den Vorder-/Vordergrund
        Temp_Form_Nutzungsprofile_WB.Select()

    End Sub

    ''' <summary>
    ''' Uses the same default-instance pattern as the usage-profile overview, for the
    ''' building-material window.
    ''' </summary>
    Private Sub Aktion_Form_Baustoffe()

        ' The wait cursor set through Cursor.Current lasts only until WinForms next updates the
        ' cursor from its message loop. It covers the form's creation and Show and needs no reset.
        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Allgemeines_Baustoff.MdiParent = Me

        'Programmtitel
        Form_Allgemeines_Baustoff.Text = MySprache(My.Settings.Beschriftung_Baustoff)

        'Formular anzeigen
        Form_Allgemeines_Baustoff.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Allgemeines_Baustoff.Select()

    End Sub
    ''' <summary>
    ''' Uses the default-instance pattern for the glazing overview, with its caption taken from
    ''' Beschriftung_Verglasung_Uebersicht.
    ''' </summary>
    Private Sub Aktion_Form_Verglasung()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Allgemeines_Verglasung.MdiParent = Me

        'Programmtitel
        Form_Allgemeines_Verglasung.Text = MySprache(My.Settings.Beschriftung_Verglasung_Uebersicht)

        'Formular anzeigen
        Form_Allgemeines_Verglasung.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Allgemeines_Verglasung.Select()

    End Sub
    ''' <summary>
    ''' Uses the default-instance pattern for the frame overview.
    ''' </summary>
    Private Sub Aktion_Form_Rahmen()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Allgemeines_Rahmen.MdiParent = Me

        'Programmtitel
        Form_Allgemeines_Rahmen.Text = MySprache(My.Settings.Beschriftung_Rahmen_Uebersicht)

        'Formular anzeigen
        Form_Allgemeines_Rahmen.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Allgemeines_Rahmen.Select()

    End Sub
    ''' <summary>
    ''' Uses the default-instance pattern for the spacer overview.
    ''' </summary>
    Private Sub Aktion_Form_Abstandshalter()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Allgemeines_Abstandshalter.MdiParent = Me

        'Programmtitel
        Form_Allgemeines_Abstandshalter.Text = MySprache(My.Settings.Beschriftung_Abstandshalter_Uebersicht)

        'Formular anzeigen
        Form_Allgemeines_Abstandshalter.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Allgemeines_Abstandshalter.Select()

    End Sub

    ''' <summary>
    ''' Opens the boundary-conditions window of the summer heat protection module as a single
    ''' default instance.
    ''' </summary>
    Private Sub Aktion_Form_SommerlicherWaermeschutz_Randbedingungen()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Zusatzmodul_Sommerlicher_Waermeschutz_Randbedingungen.MdiParent = Me

        'Programmtitel
        Form_Zusatzmodul_Sommerlicher_Waermeschutz_Randbedingungen.Text = MySprache(My.Settings.Beschriftung_Randbedingungen_Sommerlicher_Waermeschutz)

        'Formular anzeigen
        Form_Zusatzmodul_Sommerlicher_Waermeschutz_Randbedingungen.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Zusatzmodul_Sommerlicher_Waermeschutz_Randbedingungen.Select()

    End Sub

    ''' <summary>
    ''' Opens the room overview of the summer heat protection module. It is a separate default
    ''' instance from the boundary-conditions window, so both can be open side by side.
    ''' </summary>
    Private Sub Aktion_Form_SommerlicherWaermeschutz_Raum()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Zusatzmodul_Sommerlicher_Waermeschutz_Uebersicht.MdiParent = Me

        'Programmtitel
        Form_Zusatzmodul_Sommerlicher_Waermeschutz_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Sommerlicher_Waermeschutz)

        'Formular anzeigen
        Form_Zusatzmodul_Sommerlicher_Waermeschutz_Uebersicht.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Zusatzmodul_Sommerlicher_Waermeschutz_Uebersicht.Select()

    End Sub

    ''' <summary>
    ''' Opens the mirroring window under Energieberatung_Optimieren as a default instance.
    ''' </summary>
    Private Sub Aktion_Form_Gebaeude_Spiegeln()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Energieberatung_Optimieren_Spiegeln.MdiParent = Me

        'Programmtitel
        Form_Energieberatung_Optimieren_Spiegeln.Text = MySprache(My.Settings.Beschriftung_Energieberatung_Optimieren_Spiegeln)

        'Formular anzeigen
        Form_Energieberatung_Optimieren_Spiegeln.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Energieberatung_Optimieren_Spiegeln.Select()

    End Sub

    ''' <summary>
    ''' Picks one of three renewable-energy forms from VB_Version.Typ and the stored law value.
    ''' Every combination without a matching Case opens nothing and shows no message.
    ''' </summary>
    Private Sub Aktion_Form_ErneuerbareEnergien()

        ' Typ 6 reads Nichtwohnbau_Allgemein.Energiegesetzgebung and Typ 7 reads
        ' Wohnbau_Allgemein.Energiegesetz. Any other Typ leaves the method without effect.
        Select Case VB_Version.Typ

            Case 6

                Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

                    ' Under Typ 6, values such as 7, 9, 11 or 13 match no Case, so nothing opens.
                    Case 5, 6

                        ' MDI_Breite is refreshed only in branches that actually open a form.
                        VB_Version.MDI_Breite = MDI_Breite()

                        'Mauszeiger als ...
                        Cursor.Current = Cursors.WaitCursor

                        'MDI-Eltern festlegen
                        Form_EEWaermeG.MdiParent = Me

                        'Programmtitel
                        Form_EEWaermeG.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)

                        'Formular anzeigen
                        Form_EEWaermeG.Show()

                        'Formular in den Vorder-/Vordergrund
                        Form_EEWaermeG.Select()

                    ' Values 8 and 10 lead to Form_ErneuerbareEnergien2020, and 12 and 14 lead to
                    ' Form_EE2024.
                    Case 8, 10

                        VB_Version.MDI_Breite = MDI_Breite()

                        'Mauszeiger als ...
                        Cursor.Current = Cursors.WaitCursor

                        'MDI-Eltern festlegen
                        Form_ErneuerbareEnergien2020.MdiParent = Me

                        'Programmtitel
                        Form_ErneuerbareEnergien2020.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)

                        'Formular anzeigen
                        Form_ErneuerbareEnergien2020.Show()

                        'Formular in den Vorder-/Vordergrund
                        Form_ErneuerbareEnergien2020.Select()

                    Case 12, 14

                        VB_Version.MDI_Breite = MDI_Breite()

                        'Mauszeiger als ...
                        Cursor.Current = Cursors.WaitCursor

                        'MDI-Eltern festlegen
                        Form_EE2024.MdiParent = Me

                        'Programmtitel
                        Form_EE2024.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)

                        'Formular anzeigen
                        Form_EE2024.Show()

                        'Formular in den Vorder-/Vordergrund
                        Form_EE2024.Select()

                End Select

            Case 7

                ' When Manuell_Heizwaermebedarf_Check is set, no form opens at all, whatever the
                ' law value.
                If Not VB_Allgemein.Wohnbau.Manuell_Heizwaermebedarf_Check Then

                    Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                        ' The Wohnbau mapping is wider than the Typ 6 one. Value 7 opens
                        ' Form_ErneuerbareEnergien2020 here but nothing under Typ 6, and 2 or 3
                        ' open Form_EEWaermeG only here.
                        Case 2, 3, 5, 6

                            VB_Version.MDI_Breite = MDI_Breite()

                            'Mauszeiger als ...
                            Cursor.Current = Cursors.WaitCursor

                            'MDI-Eltern festlegen
                            Form_EEWaermeG.MdiParent = Me

                            'Programmtitel
                            Form_EEWaermeG.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)

                            'Formular anzeigen
                            Form_EEWaermeG.Show()

                            'Formular in den Vorder-/Vordergrund
                            Form_EEWaermeG.Select()

                        Case 7, 8, 9, 10

                            VB_Version.MDI_Breite = MDI_Breite()

                            'Mauszeiger als ...
                            Cursor.Current = Cursors.WaitCursor

                            'MDI-Eltern festlegen
                            Form_ErneuerbareEnergien2020.MdiParent = Me

                            'Programmtitel
                            Form_ErneuerbareEnergien2020.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)

                            'Formular anzeigen
                            Form_ErneuerbareEnergien2020.Show()

                            'Formular in den Vorder-/Vordergrund
                            Form_ErneuerbareEnergien2020.Select()

                        ' Values 11 and 13 have no Case in this branch, so for them nothing opens,
                        ' even though the load and save routines accept them.
                        Case 12, 14

                            VB_Version.MDI_Breite = MDI_Breite()

                            'Mauszeiger als ...
                            Cursor.Current = Cursors.WaitCursor

                            'MDI-Eltern festlegen
                            Form_EE2024.MdiParent = Me

                            'Programmtitel
                            Form_EE2024.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)

                            'Formular anzeigen
                            Form_EE2024.Show()

                            'Formular in den Vorder-/Vordergrund
                            Form_EE2024.Select()

                    End Select
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Creates an export form Form_Export_KfW with a mode number 1 to 4, chosen by Typ, law value,
    ''' funding setting and, for Typ 6, the calculation method. If the law or the funding setting is
    ''' not supported, a localized message explains which one.
    ''' </summary>
    Private Sub Aktion_Form_KfW_XML()

        ' Typ values other than 6 and 7 produce neither a form nor a message.
        Select Case VB_Version.Typ

            Case 6

                Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

                    Case 8, 10, 12, 14

                        ' Under Typ 6, only Nichtwohnbau.Foerderbedingungen 1 to 6 continue. Any
                        ' other value shows the funding-programme message.
                        Select Case VB_Allgemein.Nichtwohnbau.Foerderbedingungen

                            Case 1, 2, 3, 4, 5, 6

                                ' Berechnungsart 0 gives mode 3 and 1 gives mode 4. Every other
                                ' value, including the listed 3 and 4, opens no form and shows no
                                ' message.
                                Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart

                                    Case 0

                                        ' A new export form is built on every call, so repeated
                                        ' exports can open several windows. Visible is False in
                                        ' the initializer, and the Show call below makes the form
                                        ' visible.
                                        Dim Temp_Form As New Form_Export_KfW(3) With {
                                            .Text = "Export KfW XML - Nichtwohnbau DIN V 18599 - MZM",
                                            .MdiParent = Me,
                                            .Visible = False
                                        }

                                        Temp_Form.Show()
                                        Temp_Form.Select()

                                    Case 1

                                        Dim Temp_Form As New Form_Export_KfW(4) With {
                                            .Text = "Export KfW XML - Nichtwohnbau DIN V 18599 - EZM",
                                            .MdiParent = Me,
                                            .Visible = False
                                        }

                                        Temp_Form.Show()
                                        Temp_Form.Select()

                                    ' Values 3 and 4 fall through silently here.
                                    Case 3

                                    Case 4

                                End Select

                            Case Else

                                MsgBox(MySprache(My.Settings.Meldung_KfW_XML_Foerderprogramm))

                        End Select

                    ' Laws outside 8, 10, 12 and 14 show the law message before any funding
                    ' setting is looked at.
                    Case Else

                        MsgBox(MySprache(My.Settings.Meldung_KfW_XML_Gesetz))

                End Select

            ' Under Typ 7, the funding value is read from a different settings object depending on
            ' the law group: Wohnbau for 7, 9 and 11, and Wohnbau_18599 for 8, 10, 12 and 14.
            Case 7

                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                    Case 7, 9, 11

                        Select Case VB_Allgemein.Wohnbau.Foerderbedingungen

                            ' Accepted funding values are 6 to 10 here but 6 to 11 in the 18599
                            ' group. With law 12 and Wohnbau_18599.Foerderbedingungen 11, mode 2
                            ' opens. With law 9 and Wohnbau.Foerderbedingungen 11, the
                            ' funding-programme message appears instead.
                            Case 6, 7, 8, 9, 10

                                Dim Temp_Form As New Form_Export_KfW(1) With {
                                    .Text = "Export KfW XML - Wohnbau DIN V 4108-6 / DIN V 4701-10",
                                    .MdiParent = Me,
                                    .Visible = False
                                }

                                Temp_Form.Show()
                                Temp_Form.Select()

                            Case Else

                                MsgBox(MySprache(My.Settings.Meldung_KfW_XML_Foerderprogramm))

                        End Select

                    ' Law 13 is listed explicitly but shows the same law message as Case Else.
                    Case 13

                        MsgBox(MySprache(My.Settings.Meldung_KfW_XML_Gesetz))

                    Case 8, 10, 12, 14

                        Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen

                            Case 6, 7, 8, 9, 10, 11

                                ' Mode 2 is used for the whole 18599 law group, whatever the
                                ' funding value within 6 to 11.
                                Dim Temp_Form As New Form_Export_KfW(2) With {
                                    .Text = "Export KfW XML - Wohnbau DIN V 18599",
                                    .MdiParent = Me,
                                    .Visible = False
                                }

                                Temp_Form.Show()
                                Temp_Form.Select()

                            Case Else

                                MsgBox(MySprache(My.Settings.Meldung_KfW_XML_Foerderprogramm))

                        End Select

                    Case Else

                        MsgBox(MySprache(My.Settings.Meldung_KfW_XML_Gesetz))

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' The caption is a fixed literal and is not passed through MySprache, so it does not follow
    ''' the language setting.
    ''' </summary>
    Private Sub Aktion_ISFP()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_ISFP_Zentrale.MdiParent = Me

        'Programmtitel
        Form_ISFP_Zentrale.Text = "MeinSanierungsfahrplan"

        'Formular anzeigen
        Form_ISFP_Zentrale.Show()

        'Formular in den Vorder-/Vordergrund
        Form_ISFP_Zentrale.Select()

    End Sub

    ''' <summary>
    ''' Like the window above, this caption is a fixed German literal and is not localized.
    ''' </summary>
    Private Sub Aktion_Form_Manuelle_Werte()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Manuelle_Werte.MdiParent = Me

        'Programmtitel
        Form_Manuelle_Werte.Text = "Manuelle Gebäudedaten"

        'Formular anzeigen
        Form_Manuelle_Werte.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Manuelle_Werte.Select()

    End Sub

    ''' <summary>
    ''' Opens the rotation window under Energieberatung_Optimieren as a single default instance.
    ''' </summary>
    Private Sub Aktion_Form_Gebaeude_Drehen()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Energieberatung_Optimieren_Drehen.MdiParent = Me

        'Programmtitel
        Form_Energieberatung_Optimieren_Drehen.Text = MySprache(My.Settings.Beschriftung_Energieberatung_Optimieren_Drehen)

        'Formular anzeigen
        Form_Energieberatung_Optimieren_Drehen.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Energieberatung_Optimieren_Drehen.Select()

    End Sub

    ''' <summary>
    ''' Opens the simple investment-cost form. Its caption key Beschriftung_Investitionskosten is
    ''' also used by the position-based window below, so both windows show the same title.
    ''' </summary>
    Private Sub Aktion_Form_Investitionskosten_Allgemein()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Energieberatung_Investitionskosten_Einfach.MdiParent = Me

        'Programmtitel
        Form_Energieberatung_Investitionskosten_Einfach.Text = MySprache(My.Settings.Beschriftung_Investitionskosten)

        'Formular anzeigen
        Form_Energieberatung_Investitionskosten_Einfach.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Energieberatung_Investitionskosten_Einfach.Select()

    End Sub

    ''' <summary>
    ''' Opens the position-based investment-cost overview. It is a separate default instance from
    ''' the simple form, so both can be open together.
    ''' </summary>
    Private Sub Aktion_Form_Investitionskosten_Positionen()

        VB_Version.MDI_Breite = MDI_Breite()

        'Mauszeiger als ...
        Cursor.Current = Cursors.WaitCursor

        'MDI-Eltern festlegen
        Form_Energieberatung_Investitionskosten_Uebersicht.MdiParent = Me

        'Programmtitel
        Form_Energieberatung_Investitionskosten_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Investitionskosten)

        'Formular anzeigen
        Form_Energieberatung_Investitionskosten_Uebersicht.Show()

        'Formular in den Vorder-/Vordergrund
        Form_Energieberatung_Investitionskosten_Uebersicht.Select()

    End Sub

    ''' <summary>
    ''' Opens Pfad + Dokument with Process.Start. The two strings are joined without a separator, so
    ''' Pfad must end with one. For example, Pfad "Hilfe" and Dokument "a.pdf" give "Hilfea.pdf",
    ''' File.Exists fails and the not-found message appears.
    ''' </summary>
    Private Sub Aktion_Form_PDF_Laden(ByVal Dokument As String, ByVal Pfad As String)

        ' Existence is checked before any process is started, so a missing file never reaches the
        ' Catch branch.
        If File.Exists(Pfad + Dokument) Then
            Try
                Dim Pfad_Verzeichnis As String
                Pfad_Verzeichnis = Pfad + Dokument

                ' The document path itself is passed as the file to start, so opening it depends
                ' on the system's association for that file type.
                Dim Infos As ProcessStartInfo = New ProcessStartInfo(Pfad_Verzeichnis)
                Infos.WindowStyle = ProcessWindowStyle.Normal
                Diagnostics.Process.Start(Infos)

            Catch
                ' The Catch takes every exception from Process.Start and always asks whether to
                ' open the PDF reader's download page. Answering No ends the method with nothing
                ' opened.
                If MessageBox.Show("Das Dokument konnte nicht geöffnet werden. Der Adobe Reader ist auf ihrem Computer nicht installiert. Wollen Sie den Adobe Reader jetzt downloaden?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Try
                        ' The download page is opened the same way, as a web address passed to
                        ' Process.Start. If that also throws, an error box is shown and the method
                        ' ends.
                        Dim Infos_PDF As ProcessStartInfo = New ProcessStartInfo("http://www.adobe.de/products/acrobat/readstep2.html?type=distrib")
                        Diagnostics.Process.Start(Infos_PDF)
                    Catch ex As Exception
                        MessageBox.Show("Die Adobe Webseite konnte nicht geöffnet werden. (http://www.adobe.de/products/acrobat/readstep2.html)", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Exit Sub
                End If
            End Try
        Else
            ' The not-found message names only Dokument, not the joined path that was checked.
            MessageBox.Show("Die Datei " + Dokument + " konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

End Class
