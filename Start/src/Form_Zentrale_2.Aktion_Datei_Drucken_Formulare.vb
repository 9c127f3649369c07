' Handles the main window's file commands (new, open, recent file, save, save as) and opens the
' MDI child forms for data entry, results, certificates and printing. New, open and the
' recent-file entry all run the same reset before any data is read: close all child forms, reset
' the variables, disable Save, clear VB_Allgemein.Dateiname and restore the plain title.
' Aktion_Laden_Jetzt sets Dateiname, Save and the title again only after Daten_Laden_Neu reports
' success, and plain Save always writes to that shared Dateiname. VB_Version.Typ (6 or 7) picks
' the file extension, the dialog filter and which forms open, while the Energiegesetzgebung and
' Energiegesetz codes pick between form variants. Each form-opening method first stores a width in
' VB_Version.MDI_Breite and shows a wait cursor, then attaches the child to this form, shows it
' and selects it.
Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

    ' ----------------------------------------------------------------------------
    ' Neu
    ' ----------------------------------------------------------------------------

    Private Sub Aktion_Neu()
        ' Asks before the open project is discarded. When the user declines, nothing is closed or
        ' reset.
        Dim Antwort As Single

        ' Nachfragen

        Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))

        ' Nein

        If Antwort = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Child forms are closed before the variables are reset, so no window is still open on
        ' data that is about to be replaced.
        Alle_MDI_Formulare_Zentrale_Schliessen()
        Variablen_Alle_Neu()

        ' Save is disabled because Dateiname is cleared next and plain Save writes to Dateiname; a
        ' new project gets a file only through Aktion_Speichern_unter.
        UltraToolbarsManager1.Tools("Menue_Daten_Speichern").SharedProps.Enabled = False

        VB_Allgemein.Dateiname = ""
        Me.Text = VB_Version.Programmname

        ' Recalculates on the reset data so derived values match the empty project.
        Alles_Berechnen()
    End Sub

    ''' <summary>
    ''' Same reset as Aktion_Neu but without the confirmation. Aktion_Laden calls it only after the
    ''' user has picked a file, so cancelling the open dialog leaves the current project untouched.
    ''' </summary>
    Private Sub Aktion_Neu_ohne_Frage()

        Alle_MDI_Formulare_Zentrale_Schliessen()
        Variablen_Alle_Neu()

        UltraToolbarsManager1.Tools("Menue_Daten_Speichern").SharedProps.Enabled = False

        VB_Allgemein.Dateiname = ""
        Me.Text = VB_Version.Programmname

        Alles_Berechnen()
    End Sub



    ' ----------------------------------------------------------------------------
    ' Öffnen
    ' ----------------------------------------------------------------------------

    Private Sub Aktion_Laden()
        Dim Dialog_Oeffnen As New OpenFileDialog

        Dialog_Oeffnen.InitialDirectory = VB_Konstante.Verzeichnisse.Projekt_Laden

        Dialog_Oeffnen.CheckFileExists = True
        Dialog_Oeffnen.CheckPathExists = True

        ' Only Typ 6 and 7 set an extension here and a filter below; any other Typ leaves both
        ' unset.
        Select Case VB_Version.Typ
            Case 6
                Dialog_Oeffnen.DefaultExt = "NWB"
            Case 7
                Dialog_Oeffnen.DefaultExt = "WB1"
        End Select

        ' Shortcut files resolve to their target, so choosing a link opens the project it points
        ' to.
        Dialog_Oeffnen.DereferenceLinks = True
        Dialog_Oeffnen.Multiselect = False
        Dialog_Oeffnen.RestoreDirectory = True
        Dialog_Oeffnen.ShowHelp = False
        Dialog_Oeffnen.ShowReadOnly = False
        Dialog_Oeffnen.ReadOnlyChecked = False
        Dialog_Oeffnen.ValidateNames = True

        Select Case VB_Version.Typ
            Case 6
                Dialog_Oeffnen.Filter = Modul_Sprache.MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWB"
            Case 7
                Dialog_Oeffnen.Filter = Modul_Sprache.MySprache(My.Settings.Meldung_Dateibezeichnung_4108) & "|*.WB1"
        End Select

        Dialog_Oeffnen.FilterIndex = 1
        Dialog_Oeffnen.Title = Modul_Sprache.MySprache(My.Settings.Meldung_Laden_Titel)

        ' The reset runs only after OK, so cancelling keeps the current project.
        ' Aktion_Laden_Jetzt then repeats the same reset on the already empty state.
        If Dialog_Oeffnen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Aktion_Neu_ohne_Frage()
            Aktion_Laden_Jetzt(Dialog_Oeffnen.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Closes all child windows and resets the variables before reading, so the load starts from an
    ''' empty state rather than the previous project. Dateiname and the Save menu are set only after
    ''' Daten_Laden_Neu has read the whole file, so a file that fails to load is not saved over.
    ''' </summary>
    Private Sub Aktion_Laden_Jetzt(ByVal Dateiname As String)

        Alle_MDI_Formulare_Zentrale_Schliessen()
        Variablen_Alle_Neu()
        UltraToolbarsManager1.Tools("Menue_Daten_Speichern").SharedProps.Enabled = False
        VB_Allgemein.Dateiname = ""
        Me.Text = VB_Version.Programmname

        ' On failure the window stays in the reset state with the plain title, and no menu reload
        ' and no result form follow.
        If Not Daten_Laden_Neu(Dateiname) Then Exit Sub
        VB_Allgemein.Dateiname = Dateiname
        UltraToolbarsManager1.Tools("Menue_Daten_Speichern").SharedProps.Enabled = True

        ' Runs after Dateiname is set, so both calls see the newly loaded file name.
        Load_Menue()
        Dateiliste_ini()
        Me.Text = VB_Version.Programmname & " [" & VB_Allgemein.Dateiname & "]"

        ' After a load the form shown depends on Typ. For Typ 6, Randbedingung_Berechnungsart 0
        ' opens the zone overview, 1 the single-zone results and 3 the Anbau results; 4 and any
        ' other value open nothing.
        Select Case VB_Version.Typ
            Case 6
                Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                    Case 0
                        Aktion_Form_Zonen()
                    Case 1
                        Aktion_Form_Ein_Zonen_Modell_Ergebnisse()
                    Case 3
                        Aktion_Form_Anbau_Ergebnisse()
                    Case 4
                        ' Anlagenergie nach DIN V 18599:2011
                End Select
            ' Typ 7 recalculates before the results form opens, so the form shows values computed
            ' from the loaded data.
            Case 7
                ' 4108
                Alles_Berechnen()
                Aktion_Form_Ergebnisse_4108()
        End Select




    End Sub


    ''' <summary>
    ''' Opens a file picked from the recent-file list. The confirmation must come first because
    ''' Aktion_Laden_Jetzt closes and resets everything without asking. A missing file only shows a
    ''' message, and the current project stays open.
    ''' </summary>
    Private Sub Eintrag_Geladene_Dateien(ByVal Eintrag As String)

        Try
            If System.IO.File.Exists(Eintrag) Then
                Dim Antwort As Single

                ' Nachfragen

                Antwort = MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))

                ' Nein

                If Antwort = MsgBoxResult.No Then
                    Exit Sub
                End If

                Aktion_Laden_Jetzt(Eintrag)
            Else
                MessageBox.Show("Die Datei konnte nicht gefunden werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch exx As Exception
            ' Any exception from the existence check, the dialog or the load is shown with its
            ' stack trace instead of reaching the caller.
            MsgBox(exx.Message & "-" & exx.StackTrace)
        End Try
    End Sub

    ' ----------------------------------------------------------------------------
    ' Speichern
    ' ----------------------------------------------------------------------------

    Private Sub Aktion_Speichern()
        Try
            ' Before overwriting, the current file is copied to the temp folder under
            ' DatenPfadTemp with the date, hour and minute in its name. A second save in the same
            ' minute overwrites that copy because the overwrite flag is True. If the copy throws,
            ' the Catch shows the message and Daten_Speichern_Neu does not run.
            System.IO.File.Copy(VB_Allgemein.Dateiname, VB_Version.DatenPfadTemp & "\temp\Sicherung-" & System.DateTime.Now.ToShortDateString & "-" & System.DateTime.Now.Hour & "-" & System.DateTime.Now.Minute & ".NWB", True)

            ' Writes to the shared Dateiname, which is set only by a successful load or by Save
            ' as, the two places that enable the Save menu.
            Daten_Speichern_Neu(VB_Allgemein.Dateiname)
            Alles_Berechnen()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ' ----------------------------------------------------------------------------
    ' Speichern unter
    ' ----------------------------------------------------------------------------

    Private Sub Aktion_Speichern_unter()
        Dim Dialog_Speichern As New SaveFileDialog

        Dialog_Speichern.InitialDirectory = VB_Konstante.Verzeichnisse.Projekt_Speichern

        Dialog_Speichern.AddExtension = True
        Dialog_Speichern.CheckPathExists = True
        Dialog_Speichern.CreatePrompt = False
        ' The dialog asks before an existing file is replaced; CreatePrompt is off because a new
        ' file is expected.
        Dialog_Speichern.OverwritePrompt = True
        Dialog_Speichern.ValidateNames = True
        Dialog_Speichern.ShowHelp = False

        Select Case VB_Version.Typ
            Case 6
                Dialog_Speichern.DefaultExt = "NWB"
            Case 7
                Dialog_Speichern.DefaultExt = "WB1"
        End Select

        ' Proposes the current file name, or for a project never saved the project's Bezeichnung
        ' plus the Typ's extension; for example, Bezeichnung "Lager" with Typ 6 gives "Lager.NWB".
        If VB_Allgemein.Dateiname <> "" Then
            Dialog_Speichern.FileName = VB_Allgemein.Dateiname.ToString
        Else
            Select Case VB_Version.Typ
                Case 6
                    Dialog_Speichern.FileName = (VB_Allgemein.Projektadressen.Bezeichnung & ".NWB").ToString
                Case 7
                    Dialog_Speichern.FileName = (VB_Allgemein.Projektadressen.Bezeichnung & ".WB1").ToString
            End Select
        End If

        Select Case VB_Version.Typ
            Case 6
                Dialog_Speichern.Filter = Modul_Sprache.MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.NWB"
            Case 7
                Dialog_Speichern.Filter = Modul_Sprache.MySprache(My.Settings.Meldung_Dateibezeichnung_4108) & "|*.WB1"
        End Select

        Dialog_Speichern.FilterIndex = 1
        Dialog_Speichern.Title = Modul_Sprache.MySprache(My.Settings.Meldung_Speichern_Titel)

        If Dialog_Speichern.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Unlike Aktion_Speichern, no backup copy is made. Dateiname switches to the new file
            ' only after Daten_Speichern_Neu returns, and later plain saves go to that file.
            Daten_Speichern_Neu(Dialog_Speichern.FileName)
            VB_Allgemein.Dateiname = Dialog_Speichern.FileName
            'Änderung 21.09.2010
            UltraToolbarsManager1.Tools("Menue_Daten_Speichern").SharedProps.Enabled = True
            ' Reloads the menu and file list after Dateiname changes so they show the new name,
            ' matching the order used after a load.
            Load_Menue()
            Dateiliste_ini()
            'Änderung 21.09.2010
            Me.Text = VB_Version.Programmname & " [" & Dialog_Speichern.FileName & "]"
        End If
    End Sub


    Private Sub Aktion_Firmendaten()
        ' Unlike the other form methods here, the width is taken from the window width minus
        ' Panel_Reserve minus 55 pixels instead of MDI_Breite(); for example, a 1400-pixel window
        ' with a 300-pixel panel gives 1045.
        VB_Version.MDI_Breite = Me.Width - Me.Panel_Reserve.Width - 55
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' This and the other forms opened by class name use the VB default form instance, so a
        ' repeated call shows and focuses the same window instead of opening a second one.
        Form_Allgemeines_Firmendaten.MdiParent = Me
        Form_Allgemeines_Firmendaten.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Firmendaten)
        Form_Allgemeines_Firmendaten.Show()
        Form_Allgemeines_Firmendaten.Select()
    End Sub

    ''' <summary>
    ''' A new import form is built on each call with the file name passed to its constructor, so
    ''' each call opens a separate window.
    ''' </summary>
    Private Sub Aktion_ArCon_Import(ByVal Dateiname As String)
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim Formular_Laden As Form_Arcon_XML_Import

        Formular_Laden = New Form_Arcon_XML_Import(Dateiname)

        Formular_Laden.MdiParent = Me
        Formular_Laden.Text = MySprache(My.Settings.Beschriftung_CAD_Import)
        Formular_Laden.Show()
        Formular_Laden.Select()
    End Sub


    ''' <summary>
    ''' Typ is passed on to the non-residential certificate forms; the residential forms get 4108 or
    ''' 18599 instead, chosen by Energiegesetz.
    ''' </summary>
    Private Sub Aktion_Energieausweis(ByVal Typ As Single)

        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Select Case VB_Version.Typ
            Case 6
                ' Codes 5 and 6 open the 2014 form, and 8, 10, 12 and 14 open the 2020 form; any
                ' other code opens nothing.
                Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    Case 5, 6
                        Dim Formular_Laden_EPass_NWB_2014 As Form_Projekt_18599_NWB_Drucken_EPass_2014
                        Formular_Laden_EPass_NWB_2014 = New Form_Projekt_18599_NWB_Drucken_EPass_2014(Typ)
                        Formular_Laden_EPass_NWB_2014.MdiParent = Me
                        Formular_Laden_EPass_NWB_2014.Visible = False
                        Formular_Laden_EPass_NWB_2014.Show()
                        Formular_Laden_EPass_NWB_2014.Select()
                    Case 8, 10, 12, 14
                        Dim Formular_Laden_EPass_NWB_2020 As Form_Projekt_18599_NWB_Drucken_EPass_2020
                        Formular_Laden_EPass_NWB_2020 = New Form_Projekt_18599_NWB_Drucken_EPass_2020(Typ)
                        Formular_Laden_EPass_NWB_2020.MdiParent = Me
                        Formular_Laden_EPass_NWB_2020.Visible = False
                        Formular_Laden_EPass_NWB_2020.Show()
                        Formular_Laden_EPass_NWB_2020.Select()
                End Select

            Case 7

                ' For Typ 7 no certificate form opens while Manuell_Heizwaermebedarf_Check is set.
                If VB_Allgemein.Wohnbau.Manuell_Heizwaermebedarf_Check = False Then
                    ' The same two form classes serve both calculation paths, and the constructor
                    ' argument tells them which one to use. For example, code 9 opens the 2020
                    ' form with 4108, and code 10 opens the 2020 form with 18599.
                    Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                        Case 2, 3
                            Dim Formular_Laden_EPass_WG_4108_2014 As Form_Projekt_4108_18599_WB_Drucken_EPass_2014
                            Formular_Laden_EPass_WG_4108_2014 = New Form_Projekt_4108_18599_WB_Drucken_EPass_2014(4108)
                            Formular_Laden_EPass_WG_4108_2014.MdiParent = Me
                            Formular_Laden_EPass_WG_4108_2014.Visible = False
                            Formular_Laden_EPass_WG_4108_2014.Show()
                            Formular_Laden_EPass_WG_4108_2014.Select()
                        Case 7, 9, 11, 13
                            Dim Formular_Laden_EPass_WG_4108_2020 As Form_Projekt_4108_18599_WB_Drucken_EPass_2020
                            Formular_Laden_EPass_WG_4108_2020 = New Form_Projekt_4108_18599_WB_Drucken_EPass_2020(4108)
                            Formular_Laden_EPass_WG_4108_2020.MdiParent = Me
                            Formular_Laden_EPass_WG_4108_2020.Visible = False
                            Formular_Laden_EPass_WG_4108_2020.Show()
                            Formular_Laden_EPass_WG_4108_2020.Select()
                        Case 5, 6       ' Anteile Wohngebäude
                            Dim Formular_Laden_EPass_WG_18599_2014 As Form_Projekt_4108_18599_WB_Drucken_EPass_2014
                            Formular_Laden_EPass_WG_18599_2014 = New Form_Projekt_4108_18599_WB_Drucken_EPass_2014(18599)
                            Formular_Laden_EPass_WG_18599_2014.MdiParent = Me
                            Formular_Laden_EPass_WG_18599_2014.Visible = False
                            Formular_Laden_EPass_WG_18599_2014.Show()
                            Formular_Laden_EPass_WG_18599_2014.Select()
                        Case 8, 10, 12, 14  ' Anteil Wohngebäude
                            Dim Formular_Laden_EPass_WG_18599_2020 As Form_Projekt_4108_18599_WB_Drucken_EPass_2020
                            Formular_Laden_EPass_WG_18599_2020 = New Form_Projekt_4108_18599_WB_Drucken_EPass_2020(18599)
                            Formular_Laden_EPass_WG_18599_2020.MdiParent = Me
                            Formular_Laden_EPass_WG_18599_2020.Visible = False
                            Formular_Laden_EPass_WG_18599_2020.Show()
                            Formular_Laden_EPass_WG_18599_2020.Select()
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only Typ 6 opens a print form; for any other Typ the method only sets the width and cursor.
    ''' </summary>
    Private Sub Aktion_Drucken(ByVal Typ As Single)

        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Select Case VB_Version.Typ
            Case 6
                Dim Formular_Laden As Form_Projekt_18599_NWB_Drucken_LL
                ' CInt rounds the Single to the nearest integer, with halves going to the even
                ' value, before it reaches the form's constructor.
                Formular_Laden = New Form_Projekt_18599_NWB_Drucken_LL(CInt(Typ))
                Formular_Laden.MdiParent = Me
                Formular_Laden.Visible = False
                Formular_Laden.Show()
                Formular_Laden.Select()

        End Select


    End Sub

    Private Sub Aktion_Drucken_Wohnbau()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Uses the same code split as Aktion_Form_Wohnbau and Aktion_Form_Ergebnisse_4108: 2, 3,
        ' 7, 9, 11 and 13 open the 4108 print form, and 5, 6, 8, 10, 12 and 14 the 18599 one. A
        ' code in neither list opens nothing.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            ' Berechnung nach 4108
            Case 2, 3, 7, 9, 11, 13
                Dim Formular_Laden As Form_Projekt_4108_WB_Drucken_LL
                Formular_Laden = New Form_Projekt_4108_WB_Drucken_LL
                Formular_Laden.MdiParent = Me
                Formular_Laden.Visible = False
                Formular_Laden.Show()
                Formular_Laden.Select()
            Case 5, 6, 8, 10, 12, 14
                Dim Formular_Laden As Form_Projekt_18599_WB_Drucken_LL
                Formular_Laden = New Form_Projekt_18599_WB_Drucken_LL
                Formular_Laden.MdiParent = Me
                Formular_Laden.Visible = False
                Formular_Laden.Show()
                Formular_Laden.Select()
        End Select
    End Sub

    ' ----------------------------------------------------------------------------
    ' Beenden
    ' ----------------------------------------------------------------------------

    Private Sub Aktion_Beenden()
        ' Close raises this form's FormClosing event, so a handler there can still cancel the
        ' exit.
        Me.Close()
    End Sub

    Private Sub Aktion_Form_Wohnbau_Berechnungsverfahren()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Attached as an MDI child of this form, so it stays inside the main window and closes
        ' with it.
        Form_Allgemeines_WB.MdiParent = Me
        Form_Allgemeines_WB.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Berechnungsverfahren)
        Form_Allgemeines_WB.Show()
        Form_Allgemeines_WB.Select()
    End Sub

    Private Sub Aktion_Form_Wohnbau()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Picks the 4108 or 18599 overview with the same code lists as the printing and results
        ' methods; any other code opens nothing.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            Case 2, 3, 7, 9, 11, 13
                Form_Allgemeines_WB_4108.MdiParent = Me
                Form_Allgemeines_WB_4108.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebersicht_Wohnbau)
                Form_Allgemeines_WB_4108.Show()
                Form_Allgemeines_WB_4108.Select()
            Case 5, 6, 8, 10, 12, 14
                Form_Allgemeines_WB_18599.MdiParent = Me
                Form_Allgemeines_WB_18599.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebersicht_Wohnbau)
                Form_Allgemeines_WB_18599.Show()
                Form_Allgemeines_WB_18599.Select()
        End Select


    End Sub


    Private Sub Aktion_Form_Nichtwohnbau()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The non-residential overview has a single 18599 variant, so no code check is made here.
        Form_Allgemeines_NWB_18599.MdiParent = Me
        Form_Allgemeines_NWB_18599.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebersicht_Nichtwohnbau)
        Form_Allgemeines_NWB_18599.Show()
        Form_Allgemeines_NWB_18599.Select()
    End Sub
    Private Sub Aktion_Form_Projektbeschreibung()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Form_Allgemeines_Projektbeschreibung.MdiParent = Me
        Form_Allgemeines_Projektbeschreibung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Projektbeschreibung)
        Form_Allgemeines_Projektbeschreibung.Show()
        Form_Allgemeines_Projektbeschreibung.Select()
    End Sub

    Private Sub Aktion_Form_RichtwerteWW()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht.MdiParent = Me
        Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebersicht_RichtwerteWW)
        Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht.Show()
        Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht.Select()
    End Sub

    Private Sub Aktion_Form_Vorbemerkung()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Form_Allgemeines_Vorbemerkung.MdiParent = Me
        Form_Allgemeines_Vorbemerkung.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Vorbemerkung)
        Form_Allgemeines_Vorbemerkung.Show()
        Form_Allgemeines_Vorbemerkung.Select()
    End Sub


    ''' <summary>
    ''' Also opened after a Typ 6 load when Randbedingung_Berechnungsart is 0.
    ''' </summary>
    Private Sub Aktion_Form_Zonen()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Form_Projekt_18599_NWB_MZM_Zone_Uebersicht.MdiParent = Me
        Form_Projekt_18599_NWB_MZM_Zone_Uebersicht.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebersicht_Zonen)
        Form_Projekt_18599_NWB_MZM_Zone_Uebersicht.Show()
        Form_Projekt_18599_NWB_MZM_Zone_Uebersicht.Select()
    End Sub

    Private Sub Aktion_Form_Ein_Zonen_Modell_Allgemeines()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The single-zone input form; its results form below is the one opened after a load with
        ' Berechnungsart 1.
        Form_Projekt_18599_NWB_EZM_Zone.MdiParent = Me
        Form_Projekt_18599_NWB_EZM_Zone.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell)
        Form_Projekt_18599_NWB_EZM_Zone.Show()
        Form_Projekt_18599_NWB_EZM_Zone.Select()
    End Sub
    ''' <summary>
    ''' Opened after a Typ 6 load when Randbedingung_Berechnungsart is 1.
    ''' </summary>
    Private Sub Aktion_Form_Ein_Zonen_Modell_Ergebnisse()
        VB_Version.MDI_Breite = MDI_Breite()

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Form_Projekt_18599_NWB_EZM_Ergebnisse.MdiParent = Me
        Form_Projekt_18599_NWB_EZM_Ergebnisse.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Ergebnisse)
        Form_Projekt_18599_NWB_EZM_Ergebnisse.Show()
        Form_Projekt_18599_NWB_EZM_Ergebnisse.Select()
    End Sub

    Private Sub Aktion_Form_Anbau_Daten()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Form_Projekt_18599_NWB_Anbau_Daten.MdiParent = Me
        ' The title is a fixed German string rather than a MySprache lookup, so it does not change
        ' with the language setting.
        Form_Projekt_18599_NWB_Anbau_Daten.Text = "Erweiterung und Ausbau - Daten"
        Form_Projekt_18599_NWB_Anbau_Daten.Show()
        Form_Projekt_18599_NWB_Anbau_Daten.Select()
    End Sub

    ''' <summary>
    ''' Opened after a Typ 6 load when Randbedingung_Berechnungsart is 3; the title is fixed German
    ''' text like the Anbau data form.
    ''' </summary>
    Private Sub Aktion_Form_Anbau_Ergebnisse()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Form_Projekt_18599_NWB_Anbau_Ergebnisse.MdiParent = Me
        Form_Projekt_18599_NWB_Anbau_Ergebnisse.Text = "Erweiterung und Ausbau - Ergebnisse"
        Form_Projekt_18599_NWB_Anbau_Ergebnisse.Show()
        Form_Projekt_18599_NWB_Anbau_Ergebnisse.Select()
    End Sub

    Private Sub Aktion_Form_Ergebnisse()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The multi-zone results form; the single-zone and Anbau variants above have their own
        ' results forms.
        Form_Projekt_18599_NWB_MZM_Ergebnisse.MdiParent = Me
        Form_Projekt_18599_NWB_MZM_Ergebnisse.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Ergebnisse)
        Form_Projekt_18599_NWB_MZM_Ergebnisse.Show()
        Form_Projekt_18599_NWB_MZM_Ergebnisse.Select()
    End Sub

    Private Sub Aktion_Form_Energiefaktoren()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Shares the MDI_Breite() width and wait cursor steps with the other overview forms.
        Form_Allgemeines_Energiefaktoren.MdiParent = Me
        Form_Allgemeines_Energiefaktoren.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Allgemeines_Energiefaktoren)
        Form_Allgemeines_Energiefaktoren.Show()
        Form_Allgemeines_Energiefaktoren.Select()
    End Sub


    ''' <summary>
    ''' Public, and also called by Aktion_Laden_Jetzt for Typ 7 right after Alles_Berechnen, so the
    ''' chosen results form opens on fresh values.
    ''' </summary>
    Public Sub Aktion_Form_Ergebnisse_4108()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Codes 2, 3, 7, 9, 11 and 13 open the 4108 results and 5, 6, 8, 10, 12 and 14 the 18599
        ' results; a code outside both lists opens nothing.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            ' Berechnung nach 4108
            Case 2, 3, 7, 9, 11, 13
                Form_Projekt_4108_WB_Ergebnisse.MdiParent = Me
                Form_Projekt_4108_WB_Ergebnisse.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Ergebnisse)
                Form_Projekt_4108_WB_Ergebnisse.Show()
                Form_Projekt_4108_WB_Ergebnisse.Select()
            Case 5, 6, 8, 10, 12, 14
                Form_Projekt_18599_WB_Ergebnisse.MdiParent = Me
                Form_Projekt_18599_WB_Ergebnisse.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Ergebnisse)
                Form_Projekt_18599_WB_Ergebnisse.Show()
                Form_Projekt_18599_WB_Ergebnisse.Select()
        End Select


    End Sub

    Private Sub Aktion_Form_Referenzbauteil()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The component-layer overview opened from the reference component command.
        Form_Bauteil_Bauteilaufbauten_Uebersicht.MdiParent = Me
        Form_Bauteil_Bauteilaufbauten_Uebersicht.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Bauteilaufbauten)
        Form_Bauteil_Bauteilaufbauten_Uebersicht.Show()
        Form_Bauteil_Bauteilaufbauten_Uebersicht.Select()
    End Sub

    Private Sub Aktion_Form_Referenzfenster()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The reference window overview follows the same show-and-select sequence as the other
        ' default-instance forms.
        Form_Bauteil_Referenzfenster_Uebersicht.MdiParent = Me
        Form_Bauteil_Referenzfenster_Uebersicht.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Referenzfenster)
        Form_Bauteil_Referenzfenster_Uebersicht.Show()
        Form_Bauteil_Referenzfenster_Uebersicht.Select()
    End Sub

    Private Sub Aktion_Form_Wand()
        VB_Version.MDI_Breite = MDI_Breite()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The wall overview is the last form opener; like the others, it resets the cursor only
        ' through the wait cursor set here.
        Form_Bauteil_Wand_Uebersicht.MdiParent = Me
        Form_Bauteil_Wand_Uebersicht.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebersicht_Wand)
        Form_Bauteil_Wand_Uebersicht.Show()
        Form_Bauteil_Wand_Uebersicht.Select()
    End Sub

End Class
