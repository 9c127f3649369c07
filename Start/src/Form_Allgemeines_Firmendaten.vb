''' <summary>
''' Edits the company details and the six working directories that the program keeps in
''' VB_Konstante.Firmendaten and VB_Konstante.Verzeichnisse. The constructor styles the form and
''' sets every caption through MySprache. The Load handler then copies the current in-memory values
''' into the text boxes. Nothing leaves the text boxes until the OK button is clicked: it checks
''' eight required fields, copies all boxes back into VB_Konstante and writes them to the INI file
''' at VB_Version.Datendatei. It uses the same section and key names as the export and import
''' buttons use for user-chosen .dat files, and an import only fills the boxes, so it lasts only if
''' OK follows.
''' </summary>
Public Class Form_Allgemeines_Firmendaten

    ''' <summary>
    ''' Order matters here: InitializeComponent must create the controls before any of the styling
    ''' or caption calls below touch them, otherwise those calls would hit Nothing references.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Each style helper receives VB_Version.Optik and the control to restyle, so the look of
        ' this form follows the same global setting as the rest of the program.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, TabControl)
        GroupBoxStyle(VB_Version.Optik, Group_Firmendaten)
        ToolTipDisplayStyle(VB_Version.Optik, UltraToolTipManager1)

        ' Beschriftungen anpassen
        TabControl.Tabs.Item(0).Text = MySprache(My.Settings.Beschriftung_Firmendaten)
        ' Tab captions are addressed by position, so index 0 must stay the company tab and index 1
        ' the directories tab; reordering the tabs in the designer would swap their texts.
        TabControl.Tabs.Item(1).Text = MySprache(My.Settings.Beschriftung_Arbeitsverzeichnisse)

        Group_Firmendaten.Text = MySprache(My.Settings.Beschriftung_Firmendaten)
        Group_Arbeitsverzeichnisse.Text = MySprache(My.Settings.Beschriftung_Arbeitsverzeichnisse)


        ' Each caption is the result of MySprache applied to the string stored under the named
        ' My.Settings entry; the three name labels use three different keys although their text
        ' boxes fall under one validation rule.
        Label_F_Name_1.Text = MySprache(My.Settings.Beschriftung_Name_1)
        Label_F_Name_2.Text = MySprache(My.Settings.Beschriftung_Voname)
        Label_F_Name_3.Text = MySprache(My.Settings.Beschriftung_Name)

        Label_F_Strasse.Text = MySprache(My.Settings.Beschriftung_Strasse)
        Label_F_PLZ.Text = MySprache(My.Settings.Beschriftung_PLZ)
        Label_F_Ort.Text = MySprache(My.Settings.Beschriftung_Ort)

        Label_F_Telefon.Text = MySprache(My.Settings.Beschriftung_Telefon)
        Label_F_Fax.Text = MySprache(My.Settings.Beschriftung_Fax)
        Label_F_EMail.Text = MySprache(My.Settings.Beschriftung_EMail)

        Label_dena.Text = MySprache(My.Settings.Beschriftung_dena_Ausstellernummer)
        Label_Bafa.Text = MySprache(My.Settings.Beschriftung_Bafa_Ausstellernummer)

        Label_Buerozeile.Text = MySprache(My.Settings.Beschriftung_Buerozeile)

        Label_Projekt.Text = MySprache(My.Settings.Beschriftung_Projekt)
        Label_Bauteilaufbau.Text = MySprache(My.Settings.Beschriftung_Bauteilaufbau)
        Label_Anlagentechnik.Text = MySprache(My.Settings.Beschriftung_Anlagentechnik)
        ' The three load labels share one caption key and the three save labels share another, one
        ' label of each per directory row: Projekt, Bauteilaufbau, Anlagentechnik.
        Label_Laden_1.Text = MySprache(My.Settings.Beschriftung_Laden)
        Label_Laden_2.Text = MySprache(My.Settings.Beschriftung_Laden)
        Label_Laden_3.Text = MySprache(My.Settings.Beschriftung_Laden)

        Label_Speichern_1.Text = MySprache(My.Settings.Beschriftung_Speichern)
        Label_Speichern_2.Text = MySprache(My.Settings.Beschriftung_Speichern)
        Label_Speichern_3.Text = MySprache(My.Settings.Beschriftung_Speichern)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        ' The OK button reuses the save caption because clicking it is what copies the values and
        ' writes the data file.
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        ToolTip_setzen()

    End Sub



    ''' <summary>
    ''' Runs each time the form is shown, after the constructor, and fills every box from the shared
    ''' VB_Konstante values, so edits abandoned with Cancel do not reappear on the next opening. It
    ''' only reads; VB_Konstante is changed in this form only by Button_OK_Click.
    ''' </summary>
    Private Sub Form_Allgemeines_Firmendaten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '------------------------------------------------------------
        ' Firmendaten aus den Konstanten in die Formularfelder schreiben
        '------------------------------------------------------------

        Text_Name_1.Text = VB_Konstante.Firmendaten.Name_1
        Text_Name_2.Text = VB_Konstante.Firmendaten.Name_2
        Text_Name_3.Text = VB_Konstante.Firmendaten.Name_3

        Text_Strasse.Text = VB_Konstante.Firmendaten.Strasse
        Text_PLZ.Text = VB_Konstante.Firmendaten.PLZ
        Text_Ort.Text = VB_Konstante.Firmendaten.Ort

        Text_Telefon.Text = VB_Konstante.Firmendaten.Telefon
        Text_Fax.Text = VB_Konstante.Firmendaten.Fax
        Text_EMail.Text = VB_Konstante.Firmendaten.Email

        Text_Buerozeile.Text = VB_Konstante.Firmendaten.Buerozeile

        Text_dena.Text = VB_Konstante.Firmendaten.dena
        Text_Bafa.Text = VB_Konstante.Firmendaten.Bafa

        ' Zugangskennung and Passwort are shown and saved like every other field and belong to the
        ' required set checked in Button_OK_Click.
        Text_Zugangskennung.Text = VB_Konstante.Firmendaten.Zugangskennung
        Text_Passwort.Text = VB_Konstante.Firmendaten.Passwort

        '-------------------------------------
        ' Arbeitsverzeichnisse aus den Konstanten in die Formularfelder schreiben
        '-------------------------------------

        Text_Projekt_Laden.Text = VB_Konstante.Verzeichnisse.Projekt_Laden
        ' The directory boxes come in load/save pairs, and each box maps one-to-one onto a key of
        ' the Verzeichnisse section written by the OK and export buttons.
        Text_Projekt_Speichern.Text = VB_Konstante.Verzeichnisse.Projekt_Speichern

        Text_Bauteilaufbau_Laden.Text = VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden
        Text_Bauteilaufbau_Speichern.Text = VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern

        Text_Anlagentechnik_Laden.Text = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden
        Text_Anlagentechnik_Speichern.Text = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern

    End Sub

    ''' <summary>
    ''' Cancel discards the edits: since Load only read from VB_Konstante, closing here leaves both
    ''' the in-memory values and the data file unchanged.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Close()
    End Sub

    ''' <summary>
    ''' Commits the form in three fixed steps: validate, copy the boxes into VB_Konstante, then
    ''' write VB_Konstante to the data file. The file writes read from VB_Konstante rather than from
    ''' the boxes, so they must come after the copy step or the file would receive the old values.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        ' Eight fields are required: the three names, street, PLZ, town, Zugangskennung and
        ' Passwort. A value made only of spaces is not equal to "" and passes. Telephone, fax,
        ' e-mail, Buerozeile, dena, Bafa and all directories may stay blank.
        If Text_Name_1.Text = "" Or Text_Name_2.Text = "" Or Text_Name_3.Text = "" Or Text_Strasse.Text = "" Or Text_PLZ.Text = "" Or Text_Ort.Text = "" Or Text_Zugangskennung.Text = "" Or Text_Passwort.Text = "" Then
            MsgBox(MySprache(My.Settings.Meldung_zu_wenig_Angaben), MsgBoxStyle.Information, MySprache(My.Settings.Meldung_Achtung))
            ' All eight required boxes are tinted, not only the empty ones, and Exit Sub leaves
            ' the form open for correction; on this path nothing is copied into VB_Konstante and
            ' nothing is written.
            Text_Name_1.BackColor = Color.LightPink
            Text_Name_2.BackColor = Color.LightPink
            Text_Name_3.BackColor = Color.LightPink
            Text_Strasse.BackColor = Color.LightPink
            Text_PLZ.BackColor = Color.LightPink
            Text_Ort.BackColor = Color.LightPink
            Text_Zugangskennung.BackColor = Color.LightPink
            Text_Passwort.BackColor = Color.LightPink
            Exit Sub
        End If

        '----------------------------------------------------------------
        ' Diese Daten wieder in die Konstanten und die Datendatei zurückschreiben
        '----------------------------------------------------------------

        ' Firmendaten
        VB_Konstante.Firmendaten.Name_1 = Text_Name_1.Text
        VB_Konstante.Firmendaten.Name_2 = Text_Name_2.Text
        VB_Konstante.Firmendaten.Name_3 = Text_Name_3.Text

        VB_Konstante.Firmendaten.Strasse = Text_Strasse.Text
        VB_Konstante.Firmendaten.PLZ = Text_PLZ.Text
        VB_Konstante.Firmendaten.Ort = Text_Ort.Text

        VB_Konstante.Firmendaten.Telefon = Text_Telefon.Text
        VB_Konstante.Firmendaten.Fax = Text_Fax.Text
        VB_Konstante.Firmendaten.Email = Text_EMail.Text

        VB_Konstante.Firmendaten.Buerozeile = Text_Buerozeile.Text

        VB_Konstante.Firmendaten.dena = Text_dena.Text
        VB_Konstante.Firmendaten.Bafa = Text_Bafa.Text

        VB_Konstante.Firmendaten.Zugangskennung = Text_Zugangskennung.Text
        VB_Konstante.Firmendaten.Passwort = Text_Passwort.Text

        ' Arbeitsverzeichnisse
        VB_Konstante.Verzeichnisse.Projekt_Laden = Text_Projekt_Laden.Text
        VB_Konstante.Verzeichnisse.Projekt_Speichern = Text_Projekt_Speichern.Text

        VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden = Text_Bauteilaufbau_Laden.Text
        VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern = Text_Bauteilaufbau_Speichern.Text

        VB_Konstante.Verzeichnisse.Anlagentechnik_Laden = Text_Anlagentechnik_Laden.Text
        VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern = Text_Anlagentechnik_Speichern.Text


        ' Datendatei festlegen
        Dim INI1 As New Modul_INI(VB_Version.Datendatei)

        ' Firmendaten
        INI1.Write("Firmendaten", "Name_1", VB_Konstante.Firmendaten.Name_1)
        ' The target is the file named by VB_Version.Datendatei. VB_Konstante already holds the
        ' new values before the first write here. These section and key names must stay identical
        ' to those in Button_Sichern_Click and Button_Laden_Click, or a file written by one would
        ' not match what the other reads.
        INI1.Write("Firmendaten", "Name_2", VB_Konstante.Firmendaten.Name_2)
        INI1.Write("Firmendaten", "Name_3", VB_Konstante.Firmendaten.Name_3)

        INI1.Write("Firmendaten", "Strasse", VB_Konstante.Firmendaten.Strasse)
        INI1.Write("Firmendaten", "PLZ", VB_Konstante.Firmendaten.PLZ)
        INI1.Write("Firmendaten", "Ort", VB_Konstante.Firmendaten.Ort)

        INI1.Write("Firmendaten", "Telefon", VB_Konstante.Firmendaten.Telefon)
        INI1.Write("Firmendaten", "Fax", VB_Konstante.Firmendaten.Fax)
        INI1.Write("Firmendaten", "Email", VB_Konstante.Firmendaten.Email)

        INI1.Write("Firmendaten", "Buerozeile", VB_Konstante.Firmendaten.Buerozeile)

        INI1.Write("Firmendaten", "dena", VB_Konstante.Firmendaten.dena)
        INI1.Write("Firmendaten", "Bafa", VB_Konstante.Firmendaten.Bafa)

        INI1.Write("Firmendaten", "Zugangskennung", VB_Konstante.Firmendaten.Zugangskennung)
        INI1.Write("Firmendaten", "Passwort", VB_Konstante.Firmendaten.Passwort)

        ' Pfade
        INI1.Write("Verzeichnisse", "Projekt_Laden", VB_Konstante.Verzeichnisse.Projekt_Laden)
        INI1.Write("Verzeichnisse", "Projekt_Speichern", VB_Konstante.Verzeichnisse.Projekt_Speichern)

        INI1.Write("Verzeichnisse", "Bauteilaufbau_Laden", VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden)
        INI1.Write("Verzeichnisse", "Bauteilaufbau_Speichern", VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern)

        INI1.Write("Verzeichnisse", "Anlagentechnik_Laden", VB_Konstante.Verzeichnisse.Anlagentechnik_Laden)
        INI1.Write("Verzeichnisse", "Anlagentechnik_Speichern", VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern)

        ' The form closes only after every key has been written, so the user sees it disappear
        ' only on the successful path.
        Close()

    End Sub


    ''' <summary>
    ''' Selects the whole content when one of the listed boxes receives focus, so typing replaces
    ''' the old value; boxes not in the Handles list keep the normal caret behaviour.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Name_1.Enter, Text_Name_2.Enter, Text_Strasse.Enter, Text_PLZ.Enter, Text_Ort.Enter, Text_Telefon.Enter, Text_Fax.Enter, Text_EMail.Enter
        Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' sender is typed Object, so .Select and .Text are resolved at run time; if the sender lacks
    ''' them, the exception is dropped by the empty Catch and entering the box proceeds without a
    ''' selection.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        '--------------------------------------------
        ' Vorhandenen Text im Feld markieren
        '--------------------------------------------


        Try
            ' Select(0, length) starts at the first character and spans the full text: for a box
            ' holding "Hauptstr. 5" that is Select(0, 11), and for an empty box Select(0, 0),
            ' which selects nothing.
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolTip_setzen()
    End Sub


    ''' <summary>
    ''' Exports the current box contents, not the VB_Konstante values, to a user-chosen .dat file,
    ''' so unsaved edits are included. It skips the required-field check and leaves VB_Konstante and
    ''' the data file untouched.
    ''' </summary>
    Private Sub Button_Sichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Sichern.Click
        '-----------------------------------------------------------------
        ' Dateiauswahldialog öffnen und Einstellungen in einer Datei sichern
        '-----------------------------------------------------------------
        Dim objDialog As New SaveFileDialog
        Dim objResult As DialogResult

        ' Starts in VB_Version.DatendateiBackupPfad, the same folder Button_Laden_Click opens, so
        ' exported files are found again on import.
        objDialog.InitialDirectory = VB_Version.DatendateiBackupPfad

        ' With AddExtension and DefaultExt "dat", a typed name such as "Kopie" becomes
        ' "Kopie.dat"; OverwritePrompt asks before an existing file is replaced, and
        ' CheckPathExists rejects a folder that does not exist.
        objDialog.AddExtension = True
        objDialog.CheckPathExists = True
        objDialog.CreatePrompt = False
        objDialog.OverwritePrompt = True
        objDialog.ValidateNames = True

        objDialog.ShowHelp = False

        objDialog.DefaultExt = "dat"
        objDialog.FileName = "Daten.dat"
        objDialog.Filter = "Firmendaten|*.dat"
        objDialog.FilterIndex = 1
        objDialog.Title = "Firmendaten speichern"


        ' Cancelling or closing the dialog yields a result other than OK, and then nothing is
        ' written.
        objResult = objDialog.ShowDialog

        If objResult = DialogResult.OK Then
            ' Opens the chosen path through Modul_INI; the sections and keys below repeat those of
            ' Button_OK_Click, so the export has the data-file layout and can be read back by
            ' Button_Laden_Click.
            Dim INI1 As New Modul_INI(objDialog.FileName)

            ' Firmendaten
            INI1.Write("Firmendaten", "Name_1", Text_Name_1.Text)
            INI1.Write("Firmendaten", "Name_2", Text_Name_2.Text)
            INI1.Write("Firmendaten", "Name_3", Text_Name_3.Text)

            INI1.Write("Firmendaten", "Strasse", Text_Strasse.Text)
            INI1.Write("Firmendaten", "PLZ", Text_PLZ.Text)
            INI1.Write("Firmendaten", "Ort", Text_Ort.Text)

            INI1.Write("Firmendaten", "Telefon", Text_Telefon.Text)
            INI1.Write("Firmendaten", "Fax", Text_Fax.Text)
            INI1.Write("Firmendaten", "Email", Text_EMail.Text)

            INI1.Write("Firmendaten", "Buerozeile", Text_Buerozeile.Text)

            INI1.Write("Firmendaten", "dena", Text_dena.Text)
            INI1.Write("Firmendaten", "Bafa", Text_Bafa.Text)

            INI1.Write("Firmendaten", "Zugangskennung", Text_Zugangskennung.Text)
            INI1.Write("Firmendaten", "Passwort", Text_Passwort.Text)

            ' Pfade
            INI1.Write("Verzeichnisse", "Projekt_Laden", Text_Projekt_Laden.Text)
            INI1.Write("Verzeichnisse", "Projekt_Speichern", Text_Projekt_Speichern.Text)

            INI1.Write("Verzeichnisse", "Bauteilaufbau_Laden", Text_Bauteilaufbau_Laden.Text)
            INI1.Write("Verzeichnisse", "Bauteilaufbau_Speichern", Text_Bauteilaufbau_Speichern.Text)

            INI1.Write("Verzeichnisse", "Anlagentechnik_Laden", Text_Anlagentechnik_Laden.Text)
            INI1.Write("Verzeichnisse", "Anlagentechnik_Speichern", Text_Anlagentechnik_Speichern.Text)

        End If

    End Sub

    ''' <summary>
    ''' Imports a .dat file into the text boxes only; the values reach VB_Konstante and the data
    ''' file only when OK is clicked afterwards, and Cancel discards them.
    ''' </summary>
    Private Sub Button_Laden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Laden.Click
        '--------------------------------------------------------------------------------
        ' Dateiauswahldialog öffnen und Einstellungen aus einer Datei einlesen
        '--------------------------------------------------------------------------------
        Dim objDialog As New OpenFileDialog
        Dim objResult As DialogResult

        objDialog.InitialDirectory = VB_Version.DatendateiBackupPfad

        ' CheckFileExists makes the dialog refuse names of missing files, so Modul_INI receives
        ' only a path that existed when the dialog closed; RestoreDirectory sets the process's
        ' current directory back after the dialog.
        objDialog.CheckFileExists = True
        objDialog.CheckPathExists = True
        objDialog.DefaultExt = "dat"
        objDialog.DereferenceLinks = True
        objDialog.Multiselect = False
        objDialog.RestoreDirectory = True
        objDialog.ShowHelp = False
        objDialog.ShowReadOnly = False
        objDialog.ReadOnlyChecked = False
        objDialog.ValidateNames = True
        objDialog.Filter = "Firmendaten|*.dat"
        objDialog.FilterIndex = 1
        objDialog.Title = "Firmendaten laden"

        objResult = objDialog.ShowDialog

        If objResult = DialogResult.OK Then

            ' Each ReadString call names a section, a key and a third argument: an empty string
            ' for the company fields and a folder path for the directories.
            Dim INI1 As New Modul_INI(objDialog.FileName)

            ' Firmendaten
            Text_Name_1.Text = INI1.ReadString("Firmendaten", "Name_1", "")
            ' Every company box is overwritten, so edits made before importing are replaced by the
            ' file's content.
            Text_Name_2.Text = INI1.ReadString("Firmendaten", "Name_2", "")
            Text_Name_3.Text = INI1.ReadString("Firmendaten", "Name_3", "")

            Text_Strasse.Text = INI1.ReadString("Firmendaten", "Strasse", "")
            Text_PLZ.Text = INI1.ReadString("Firmendaten", "PLZ", "")
            Text_Ort.Text = INI1.ReadString("Firmendaten", "Ort", "")

            Text_Telefon.Text = INI1.ReadString("Firmendaten", "Telefon", "")
            Text_Fax.Text = INI1.ReadString("Firmendaten", "Fax", "")
            Text_EMail.Text = INI1.ReadString("Firmendaten", "Email", "")

            Text_Buerozeile.Text = INI1.ReadString("Firmendaten", "Buerozeile", "")

            Text_dena.Text = INI1.ReadString("Firmendaten", "dena", "")
            Text_Bafa.Text = INI1.ReadString("Firmendaten", "Bafa", "")

            Text_Zugangskennung.Text = INI1.ReadString("Firmendaten", "Zugangskennung", "")
            Text_Passwort.Text = INI1.ReadString("Firmendaten", "Passwort", "")

            ' The third argument for the directory keys depends on VB_Version.Hersteller: for 16,
            ' 17, 18 or 19 it points to one folder family, and for any other value, including 0,
            ' to the folder family of the Else branch.
            If VB_Version.Hersteller = 16 Or VB_Version.Hersteller = 17 Or VB_Version.Hersteller = 18 Or VB_Version.Hersteller = 19 Then
                ' Each path is the common application data folder, the two folder names given in
                ' this line, the subfolder Projekte, Bauteilaufbau or Anlagentechnik and a closing
                ' backslash. With that folder at C:\ProgramData, the project entry becomes
                ' C:\ProgramData, then the two names, then Projekte\. The load and save box of one
                ' pair receive the same path.
                Text_Projekt_Laden.Text = INI1.ReadString("Verzeichnisse", "Projekt_Laden", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "lumenwerk" & "\" & "MITARO-11" & "\" & "Projekte" & "\")
                Text_Projekt_Speichern.Text = INI1.ReadString("Verzeichnisse", "Projekt_Speichern", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "lumenwerk" & "\" & "MITARO-11" & "\" & "Projekte" & "\")

                Text_Bauteilaufbau_Laden.Text = INI1.ReadString("Verzeichnisse", "Bauteilaufbau_Laden", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "lumenwerk" & "\" & "MITARO-11" & "\" & "Bauteilaufbau" & "\")
                Text_Bauteilaufbau_Speichern.Text = INI1.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "lumenwerk" & "\" & "MITARO-11" & "\" & "Bauteilaufbau" & "\")

                Text_Anlagentechnik_Laden.Text = INI1.ReadString("Verzeichnisse", "Anlagentechnik_Laden", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "lumenwerk" & "\" & "MITARO-11" & "\" & "Anlagentechnik" & "\")
                Text_Anlagentechnik_Speichern.Text = INI1.ReadString("Verzeichnisse", "Anlagentechnik_Speichern", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "lumenwerk" & "\" & "MITARO-11" & "\" & "Anlagentechnik" & "\")
            Else
                ' Same layout as the branch above: only the two folder names after the common
                ' application data folder differ, while the three subfolders and the trailing
                ' backslash are the same.
                Text_Projekt_Laden.Text = INI1.ReadString("Verzeichnisse", "Projekt_Laden", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "evsario" & "\" & "GEG-PRO-11" & "\" & "Projekte" & "\")
                Text_Projekt_Speichern.Text = INI1.ReadString("Verzeichnisse", "Projekt_Speichern", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "evsario" & "\" & "GEG-PRO-11" & "\" & "Projekte" & "\")

                Text_Bauteilaufbau_Laden.Text = INI1.ReadString("Verzeichnisse", "Bauteilaufbau_Laden", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "evsario" & "\" & "GEG-PRO-11" & "\" & "Bauteilaufbau" & "\")
                Text_Bauteilaufbau_Speichern.Text = INI1.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "evsario" & "\" & "GEG-PRO-11" & "\" & "Bauteilaufbau" & "\")

                Text_Anlagentechnik_Laden.Text = INI1.ReadString("Verzeichnisse", "Anlagentechnik_Laden", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "evsario" & "\" & "GEG-PRO-11" & "\" & "Anlagentechnik" & "\")
                Text_Anlagentechnik_Speichern.Text = INI1.ReadString("Verzeichnisse", "Anlagentechnik_Speichern", System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & "evsario" & "\" & "GEG-PRO-11" & "\" & "Anlagentechnik" & "\")
            End If
        End If
    End Sub

End Class
