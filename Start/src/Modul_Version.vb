Imports System.Security.Principal
Imports Microsoft.Win32
Imports Infragistics.Win.UltraWinToolTip

''' <summary>
''' Configures the program at start-up from the Daten.dat settings file beside the executable. A
''' numeric Hersteller code read from that file selects the edition's end date, Typ, names, Kennung
''' and every per-edition data folder. A second Select on the same code resolves the load and save
''' directories, letting values stored in the file override the defaults. Registrierung_Setzen fills
''' fixed module and language flags, Light_Demo_setzen trims some of them when Light is set, and
''' Verknuepfung_Setzen writes file associations under HKEY_CLASSES_ROOT for the edition's Typ. All
''' results land in the shared VB_Version and VB_Konstante structures, and the Optik-based helpers
''' apply Infragistics and WinForms looks to a form or control passed in.
''' </summary>
Module Modul_Version
    ''' <summary>
    ''' Must run before Verknuepfung_Setzen, Light_Demo_setzen and the style methods, because they
    ''' read Typ, Light and Optik, which are assigned only here.
    ''' </summary>
    Public Sub Version_Setzen()

        ' All settings in this method are read from this file beside the executable, and the
        ' version and account name are written back to it.
        VB_Version.Datendatei = My.Application.Info.DirectoryPath & "\Daten.dat"
        ' Templates are looked up in the program folder itself, not under CommonApplicationData
        ' like the other data paths.
        VB_Version.DatenPfadVorlagen = My.Application.Info.DirectoryPath
        ' One INI object serves every read and write in this method, bound to the path Datendatei
        ' holds at this moment. The path is passed by value when the object is built, so moving
        ' the Datendatei assignment below this line would make every later read and write use
        ' whatever Datendatei held before this method ran.
        Dim INI_Version As New Modul_INI(VB_Version.Datendatei)

        ' Every edition-specific setting below depends on this code. When the key is missing, "0"
        ' is passed as the fallback. Any value that matches none of the listed cases leaves
        ' Enddatum, Typ, Programmname, Kennung, Light, Optik and all data paths unassigned by this
        ' method. That includes a fractional value, since the Select compares a Single exactly.
        ' Verknuepfung_Setzen then registers nothing, because it acts only on Typ 6 or 7.
        VB_Version.Hersteller = CSng(INI_Version.ReadSingle("Daten", "Hersteller", "0"))

        VB_Version.Versionsnummer = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor &
                                    "." & My.Application.Info.Version.Build
        ' Written on every start, so the INI holds the version of the most recent run, not of the
        ' first installation.
        INI_Version.Write("Daten", "Versionsnummer", VB_Version.Versionsnummer)
        Dim currentUser As WindowsPrincipal = New WindowsPrincipal(WindowsIdentity.GetCurrent())
        ' The key is called Computername, but what it receives is that qualified account string,
        ' so code reading this key back gets a user account, not a bare machine name.
        INI_Version.Write("Daten", "Computername", currentUser.Identity.Name)

        ' Each company field passes "" as its fallback to ReadString.
        VB_Konstante.Firmendaten.Name_1 = INI_Version.ReadString("Firmendaten", "Name_1", "")
        ' Each company field is read once here into VB_Konstante.Firmendaten; this method writes
        ' none of them back to Daten.dat, so later changes to these fields stay in memory unless
        ' other code saves them.
        VB_Konstante.Firmendaten.Name_2 = INI_Version.ReadString("Firmendaten", "Name_2", "")
        VB_Konstante.Firmendaten.Name_3 = INI_Version.ReadString("Firmendaten", "Name_3", "")
        VB_Konstante.Firmendaten.Strasse = INI_Version.ReadString("Firmendaten", "Strasse", "")
        VB_Konstante.Firmendaten.PLZ = INI_Version.ReadString("Firmendaten", "PLZ", "")
        VB_Konstante.Firmendaten.Ort = INI_Version.ReadString("Firmendaten", "Ort", "")
        VB_Konstante.Firmendaten.Telefon = INI_Version.ReadString("Firmendaten", "Telefon", "")
        VB_Konstante.Firmendaten.Fax = INI_Version.ReadString("Firmendaten", "Fax", "")
        VB_Konstante.Firmendaten.Email = INI_Version.ReadString("Firmendaten", "Email", "")
        VB_Konstante.Firmendaten.Buerozeile = INI_Version.ReadString("Firmendaten", "Buerozeile", "")
        VB_Konstante.Firmendaten.dena = INI_Version.ReadString("Firmendaten", "dena", "")
        VB_Konstante.Firmendaten.Bafa = INI_Version.ReadString("Firmendaten", "Bafa", "")
        VB_Konstante.Firmendaten.Zugangskennung = INI_Version.ReadString("Firmendaten", "Zugangskennung", "")
        VB_Konstante.Firmendaten.Passwort = INI_Version.ReadString("Firmendaten", "Passwort", "")


        ' Set before the edition Select, so every edition uses the same interface number.
        VB_Version.Schnittstellennummer = 3

        ' Each Case is one licensed edition. Typ 6 marks the Nichtwohnbau editions and Typ 7 the
        ' Wohnbau editions, and each has its own fixed Kennung. The folder generation set here
        ' (MITARO-11 to 14, GEG-PRO-11 to 14) must match the default folders chosen for the same code
        ' in the second Select below.
        Select Case VB_Version.Hersteller
            ' A Daten.dat entry Hersteller=16 becomes the Single 16 after CSng and lands here;
            ' 16.0 matches too, because the comparison is numeric, not textual. Every edition Case
            ' assigns the same list of VB_Version fields in the same order. A new edition should
            ' copy a whole Case, since any field it leaves out keeps whatever value it held before
            ' this method ran.
            Case 16
                ' CDate parses the literal with the current culture. "31.12.2022" is read as 31
                ' December only under a day-first culture such as de-DE; under a month-first
                ' culture the conversion throws. FormatDateTime and the outer CDate pass the date
                ' through that culture's short date string, which keeps the day and leaves the
                ' time at midnight.
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2022"), DateFormat.ShortDate))
                ' With Typ 6, Verknuepfung_Setzen calls the Nichtwohnbau pair of registration
                ' methods, which map .NWB and .e18 to the Nichtwohnbau class.
                VB_Version.Typ = 6
                ' Programmname is identical for codes 16 to 19, so it does not tell these
                ' generations apart; Enddatum, fuer_welche_GEG and the folder number do.
                VB_Version.Programmname = "MITARO-18599 Nichtwohnbau"
                VB_Version.Herstellername = "Musterbau Ingenieure"
                ' With Light False, Light_Demo_setzen skips its whole block, so the VB_Anzahl_BT_
                ' counters and the Registrierung flags keep the values they had before it was
                ' called.
                VB_Version.Light = False
                ' When this value is passed to the style methods, ExplorerBarStyle picks its
                ' Office2003 view for 0, and every other helper gives 0 the same look as any other
                ' value.
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO18599"
                ' Within codes 16 to 19, fuer_welche_GEG rises with each generation. Together with
                ' Enddatum, the folder number and the extra print folders of the later cases, it
                ' is one of the few values that change from Case to Case.
                VB_Version.fuer_welche_GEG = 2020
                ' DatendateiBackup is DatendateiBackupPfad plus "Daten.dat" in every case. Keep
                ' both lines in step when a folder changes.
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-11\Daten.dat"
                ' The backup and licence folders are the same per-edition directory. The print,
                ' Energieausweis and temp folders set below sit one level higher, directly under
                ' the root, and are shared by every generation under that root.
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-11\"
                ' DatenPfadLizenz ends in a backslash like DatendateiBackupPfad, so a licence file
                ' name can be appended to it without adding a separator.
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-11\"
                ' Only the 2016, 2020 and 2023 print folders are set for this edition.
                ' DatenPfadDruckapplikation2024 to 2026 are not assigned for codes 16, 17, 50, 51,
                ' 70 and 71.
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2023\"
                ' The Energieausweis folder carries no generation number, so all editions under
                ' the same root read and write one shared folder there, whichever Hersteller code
                ' started the program.
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Energieausweis\"
                ' Unlike the other folders, DatenPfadTemp has no trailing backslash. Code that
                ' appends a file name must add the separator itself.
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau"
            ' Differs from Case 16 only in Enddatum, fuer_welche_GEG and the second-generation
            ' folder used for backup and licence. The print, Energieausweis and temp folders are
            ' identical to those of Case 16.
            Case 17
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2023"), DateFormat.ShortDate))
                VB_Version.Typ = 6
                VB_Version.Programmname = "MITARO-18599 Nichtwohnbau"
                VB_Version.Herstellername = "Musterbau Ingenieure"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO18599"
                VB_Version.fuer_welche_GEG = 2023
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-12\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-12\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-12\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2023\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau"
            ' Differs from Case 17 in Enddatum, fuer_welche_GEG and the third-generation folder.
            ' It is also the first case under this root to fill the three later print folders, so
            ' code reading those paths gets an assigned value only from here on.
            Case 18
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2026"), DateFormat.ShortDate))
                VB_Version.Typ = 6
                VB_Version.Programmname = "MITARO-18599 Nichtwohnbau"
                VB_Version.Herstellername = "Musterbau Ingenieure"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO18599"
                VB_Version.fuer_welche_GEG = 2024
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-13\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-13\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-13\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2023\"
                ' Codes 18, 19, 80, 81, 90 and 91 also set the 2024, 2025 and 2026 print folders.
                VB_Version.DatenPfadDruckapplikation2024 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2024\"
                VB_Version.DatenPfadDruckapplikation2025 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2025\"
                VB_Version.DatenPfadDruckapplikation2026 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2026\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau"
            ' Fourth generation under the first root: the same fields and print folders as Case
            ' 18, with its own Enddatum, fuer_welche_GEG and folder number 14.
            Case 19
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2027"), DateFormat.ShortDate))
                VB_Version.Typ = 6
                VB_Version.Programmname = "MITARO-18599 Nichtwohnbau"
                VB_Version.Herstellername = "Musterbau Ingenieure"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO18599"
                VB_Version.fuer_welche_GEG = 2026
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-14\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-14\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\MITARO-14\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2023\"
                VB_Version.DatenPfadDruckapplikation2024 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2024\"
                VB_Version.DatenPfadDruckapplikation2025 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2025\"
                VB_Version.DatenPfadDruckapplikation2026 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Druckapplikation2026\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\musterbau"
            ' First case under the second folder root. The root name changes in every path, and
            ' Programmname and Herstellername change with it. Typ, Light, Optik and Kennung keep
            ' the values of Case 16, and Enddatum and fuer_welche_GEG match Case 16 as well.
            Case 50
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2022"), DateFormat.ShortDate))
                VB_Version.Typ = 6
                VB_Version.Programmname = "GEG-PRO Nichtwohnbau X1"
                VB_Version.Herstellername = "EVSARIO GmbH"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO18599"
                VB_Version.fuer_welche_GEG = 2020
                ' Codes 50 and 51 point to the same GEG-PRO-11 folder, so both editions share one
                ' backup Daten.dat and one licence folder. The same pairing holds for 70/71, 80/81
                ' and 90/91.
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-11\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-11\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-11\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2023\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Energieausweis\"
                ' As under the first root, the temp folder is the root itself without a trailing
                ' backslash, so the temp subfolder created after this Select ends up directly
                ' below this root.
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario"
            ' Repeats every value of Case 50 except Typ 7, the Wohnbau Programmname and the
            ' Wohnbau Kennung. As a result, Verknuepfung_Setzen registers .wb1 and .e41 for this
            ' code instead of .NWB and .e18.
            Case 51
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2022"), DateFormat.ShortDate))
                VB_Version.Typ = 7
                VB_Version.Programmname = "GEG-PRO Wohnbau X1"
                VB_Version.Herstellername = "EVSARIO GmbH"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO4108WOHNBAU"
                VB_Version.fuer_welche_GEG = 2020
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-11\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-11\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-11\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2023\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario"
            ' Same fields as Case 50, with a later Enddatum, a later fuer_welche_GEG and the
            ' second-generation folder. As in Case 17, only the 2016, 2020 and 2023 print folders
            ' are assigned.
            Case 70
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2023"), DateFormat.ShortDate))
                VB_Version.Typ = 6
                VB_Version.Programmname = "GEG-PRO Nichtwohnbau X2"
                VB_Version.Herstellername = "EVSARIO GmbH"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO18599"
                VB_Version.fuer_welche_GEG = 2023
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-12\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-12\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-12\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2023\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario"
            ' Wohnbau twin of Case 70: only Typ, Programmname and Kennung differ, so codes 70 and
            ' 71 share backup, licence, print, Energieausweis and temp folders.
            Case 71
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2023"), DateFormat.ShortDate))
                VB_Version.Typ = 7
                VB_Version.Programmname = "GEG-PRO Wohnbau X2"
                VB_Version.Herstellername = "EVSARIO GmbH"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO4108WOHNBAU"
                VB_Version.fuer_welche_GEG = 2023
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-12\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-12\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-12\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2023\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario"
            ' Third generation under the second root. Like Case 18 it adds the 2024 to 2026 print
            ' folders, and its Enddatum and fuer_welche_GEG equal those of Case 18.
            Case 80
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2026"), DateFormat.ShortDate))
                VB_Version.Typ = 6
                VB_Version.Programmname = "GEG-PRO Nichtwohnbau X3"
                VB_Version.Herstellername = "EVSARIO GmbH"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO18599"
                VB_Version.fuer_welche_GEG = 2024
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-13\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-13\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-13\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2023\"
                VB_Version.DatenPfadDruckapplikation2024 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2024\"
                VB_Version.DatenPfadDruckapplikation2025 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2025\"
                VB_Version.DatenPfadDruckapplikation2026 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2026\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario"
            ' Wohnbau twin of Case 80, differing only in Typ, Programmname and Kennung; all paths
            ' are the same as in Case 80.
            Case 81
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2026"), DateFormat.ShortDate))
                VB_Version.Typ = 7
                VB_Version.Programmname = "GEG-PRO Wohnbau X3"
                VB_Version.Herstellername = "EVSARIO GmbH"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO4108WOHNBAU"
                VB_Version.fuer_welche_GEG = 2024
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-13\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-13\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-13\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2023\"
                VB_Version.DatenPfadDruckapplikation2024 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2024\"
                VB_Version.DatenPfadDruckapplikation2025 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2025\"
                VB_Version.DatenPfadDruckapplikation2026 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2026\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario"
            ' Fourth generation under the second root, matching Case 19 in Enddatum and
            ' fuer_welche_GEG. Its Programmname follows a different pattern from the earlier
            ' cases, while the folder keeps the numbering scheme, so folder names cannot be
            ' derived from Programmname.
            Case 90
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2027"), DateFormat.ShortDate))
                VB_Version.Typ = 6
                VB_Version.Programmname = "GModG.PRO Nichtwohnbau X4"
                VB_Version.Herstellername = "EVSARIO GmbH"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO18599"
                VB_Version.fuer_welche_GEG = 2026
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-14\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-14\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-14\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2023\"
                VB_Version.DatenPfadDruckapplikation2024 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2024\"
                VB_Version.DatenPfadDruckapplikation2025 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2025\"
                VB_Version.DatenPfadDruckapplikation2026 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2026\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario"
            ' Wohnbau twin of Case 90 and the last Case. A code that falls between the listed
            ' values, such as 20 or 60, matches nothing in this Select.
            Case 91
                VB_Version.Enddatum = CDate(FormatDateTime(CDate("31.12.2027"), DateFormat.ShortDate))
                VB_Version.Typ = 7
                VB_Version.Programmname = "GModG.PRO Wohnbau X4"
                VB_Version.Herstellername = "EVSARIO GmbH"
                VB_Version.Light = False
                VB_Version.Optik = 0
                VB_Version.Kennung = "EVSARIO4108WOHNBAU"
                VB_Version.fuer_welche_GEG = 2026
                VB_Version.DatendateiBackup = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-14\Daten.dat"
                VB_Version.DatendateiBackupPfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-14\"
                VB_Version.DatenPfadLizenz = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\GEG-PRO-14\"
                VB_Version.DatenPfadDruckapplikation2016 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2016\"
                VB_Version.DatenPfadDruckapplikation2020 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2020\"
                VB_Version.DatenPfadDruckapplikation2023 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2023\"
                VB_Version.DatenPfadDruckapplikation2024 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2024\"
                VB_Version.DatenPfadDruckapplikation2025 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2025\"
                VB_Version.DatenPfadDruckapplikation2026 = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Druckapplikation2026\"
                VB_Version.DatenPfadEnergieausweis = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario\Energieausweis\"
                VB_Version.DatenPfadTemp = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\evsario"
        End Select
        ' The print jobs write their files below this folder, which an installation would have made.
        If VB_Version.DatenPfadTemp <> "" Then IO.Directory.CreateDirectory(VB_Version.DatenPfadTemp & "\temp")

        ' A directory stored in the INI wins. The edition folder under CommonApplicationData is
        ' used only as the fallback passed to ReadString. A Hersteller code with no Case here
        ' leaves all six directories unassigned.
        Select Case VB_Version.Hersteller
            ' Reads the six load and save directories for code 16. Each fallback is a subfolder of
            ' this edition's DatendateiBackupPfad, so an INI without a Verzeichnisse section
            ' points every directory below the edition folder, for example CommonApplicationData
            ' plus the first-generation folder plus Projekte\.
            Case 16
                ' This method only resolves these paths; unlike the temp folder created just
                ' above, it creates none of them, so code that saves into them cannot assume they
                ' exist.
                VB_Konstante.Verzeichnisse.Projekt_Laden = INI_Version.ReadString("Verzeichnisse", "Projekt_Laden",
                                                                                  Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                  "\musterbau\MITARO-11\Projekte\")
                ' Load and save use separate keys with the same fallback, so they start out equal
                ' and differ only when the INI holds different values for the two keys.
                VB_Konstante.Verzeichnisse.Projekt_Speichern = INI_Version.ReadString("Verzeichnisse", "Projekt_Speichern",
                                                                                      Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                      "\musterbau\MITARO-11\Projekte\")
                ' Every fallback in this Select ends in a backslash. This method appends no
                ' separator to a value taken from the INI, so such a value is used exactly as
                ' ReadString returns it.
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Laden",
                                                                                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                        "\musterbau\MITARO-11\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern",
                                                                                            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                            "\musterbau\MITARO-11\Bauteilaufbau\")
                ' The Anlagentechnik pair follows the same pattern as the two pairs above: two
                ' keys, one shared fallback below the edition folder.
                VB_Konstante.Verzeichnisse.Anlagentechnik_Laden = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Laden",
                                                                                         Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                         "\musterbau\MITARO-11\Anlagentechnik\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Speichern",
                                                                                             Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                             "\musterbau\MITARO-11\Anlagentechnik\")
            ' Same six keys as Case 16; only the generation folder in the fallbacks changes,
            ' matching DatendateiBackupPfad of Case 17 in the first Select.
            Case 17
                VB_Konstante.Verzeichnisse.Projekt_Laden = INI_Version.ReadString("Verzeichnisse", "Projekt_Laden",
                                                                                  Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                  "\musterbau\MITARO-12\Projekte\")
                VB_Konstante.Verzeichnisse.Projekt_Speichern = INI_Version.ReadString("Verzeichnisse", "Projekt_Speichern",
                                                                                      Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                      "\musterbau\MITARO-12\Projekte\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Laden",
                                                                                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                        "\musterbau\MITARO-12\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern",
                                                                                            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                            "\musterbau\MITARO-12\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Laden = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Laden",
                                                                                         Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                         "\musterbau\MITARO-12\Anlagentechnik\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Speichern",
                                                                                             Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                             "\musterbau\MITARO-12\Anlagentechnik\")
            ' Fallbacks point below the third-generation folder, the same directory that Case 18
            ' in the first Select uses for backup and licence.
            Case 18
                VB_Konstante.Verzeichnisse.Projekt_Laden = INI_Version.ReadString("Verzeichnisse", "Projekt_Laden",
                                                                                  Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                  "\musterbau\MITARO-13\Projekte\")
                VB_Konstante.Verzeichnisse.Projekt_Speichern = INI_Version.ReadString("Verzeichnisse", "Projekt_Speichern",
                                                                                      Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                      "\musterbau\MITARO-13\Projekte\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Laden",
                                                                                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                        "\musterbau\MITARO-13\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern",
                                                                                            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                            "\musterbau\MITARO-13\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Laden = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Laden",
                                                                                         Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                         "\musterbau\MITARO-13\Anlagentechnik\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Speichern",
                                                                                             Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                             "\musterbau\MITARO-13\Anlagentechnik\")
            ' Fourth-generation fallbacks, matching the folder that Case 19 in the first Select
            ' assigns to DatendateiBackupPfad.
            Case 19
                VB_Konstante.Verzeichnisse.Projekt_Laden = INI_Version.ReadString("Verzeichnisse", "Projekt_Laden",
                                                                                  Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                  "\musterbau\MITARO-14\Projekte\")
                VB_Konstante.Verzeichnisse.Projekt_Speichern = INI_Version.ReadString("Verzeichnisse", "Projekt_Speichern",
                                                                                      Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                      "\musterbau\MITARO-14\Projekte\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Laden",
                                                                                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                        "\musterbau\MITARO-14\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern",
                                                                                            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                            "\musterbau\MITARO-14\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Laden = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Laden",
                                                                                         Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                         "\musterbau\MITARO-14\Anlagentechnik\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Speichern",
                                                                                             Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                             "\musterbau\MITARO-14\Anlagentechnik\")

            ' Paired codes share the project, construction and plant folders, so the Wohnbau and
            ' Nichtwohnbau edition of one generation load from and save to the same places.
            Case 50, 51
                ' The INI keys carry no edition code, so a Daten.dat copied between editions
                ' brings its stored directories along, even ones that point into another
                ' generation's folder; only the fallbacks depend on Hersteller.
                VB_Konstante.Verzeichnisse.Projekt_Laden = INI_Version.ReadString("Verzeichnisse", "Projekt_Laden",
                                                                                  Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                  "\evsario\GEG-PRO-11\Projekte\")
                VB_Konstante.Verzeichnisse.Projekt_Speichern = INI_Version.ReadString("Verzeichnisse", "Projekt_Speichern",
                                                                                      Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                      "\evsario\GEG-PRO-11\Projekte\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Laden",
                                                                                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                        "\evsario\GEG-PRO-11\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern",
                                                                                            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                            "\evsario\GEG-PRO-11\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Laden = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Laden",
                                                                                         Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                         "\evsario\GEG-PRO-11\Anlagentechnik\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Speichern",
                                                                                             Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                             "\evsario\GEG-PRO-11\Anlagentechnik\")
            ' Second-generation fallbacks for codes 70 and 71, matching the DatendateiBackupPfad
            ' both of them set in the first Select.
            Case 70, 71
                VB_Konstante.Verzeichnisse.Projekt_Laden = INI_Version.ReadString("Verzeichnisse", "Projekt_Laden",
                                                                                  Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                  "\evsario\GEG-PRO-12\Projekte\")
                VB_Konstante.Verzeichnisse.Projekt_Speichern = INI_Version.ReadString("Verzeichnisse", "Projekt_Speichern",
                                                                                      Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                      "\evsario\GEG-PRO-12\Projekte\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Laden",
                                                                                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                        "\evsario\GEG-PRO-12\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern",
                                                                                            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                            "\evsario\GEG-PRO-12\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Laden = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Laden",
                                                                                         Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                         "\evsario\GEG-PRO-12\Anlagentechnik\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Speichern",
                                                                                             Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                             "\evsario\GEG-PRO-12\Anlagentechnik\")
            ' Third-generation fallbacks for codes 80 and 81, matching their shared backup and
            ' licence folder.
            Case 80, 81
                VB_Konstante.Verzeichnisse.Projekt_Laden = INI_Version.ReadString("Verzeichnisse", "Projekt_Laden",
                                                                                  Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                  "\evsario\GEG-PRO-13\Projekte\")
                VB_Konstante.Verzeichnisse.Projekt_Speichern = INI_Version.ReadString("Verzeichnisse", "Projekt_Speichern",
                                                                                      Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                      "\evsario\GEG-PRO-13\Projekte\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Laden",
                                                                                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                        "\evsario\GEG-PRO-13\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern",
                                                                                            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                            "\evsario\GEG-PRO-13\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Laden = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Laden",
                                                                                         Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                         "\evsario\GEG-PRO-13\Anlagentechnik\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Speichern",
                                                                                             Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                             "\evsario\GEG-PRO-13\Anlagentechnik\")
            ' Fourth-generation fallbacks for codes 90 and 91. This is the last Case, so adding an
            ' edition means adding its code here as well as in the first Select.
            Case 90, 91
                VB_Konstante.Verzeichnisse.Projekt_Laden = INI_Version.ReadString("Verzeichnisse", "Projekt_Laden",
                                                                                  Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                  "\evsario\GEG-PRO-14\Projekte\")
                VB_Konstante.Verzeichnisse.Projekt_Speichern = INI_Version.ReadString("Verzeichnisse", "Projekt_Speichern",
                                                                                      Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                      "\evsario\GEG-PRO-14\Projekte\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Laden",
                                                                                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                        "\evsario\GEG-PRO-14\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern = INI_Version.ReadString("Verzeichnisse", "Bauteilaufbau_Speichern",
                                                                                            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                            "\evsario\GEG-PRO-14\Bauteilaufbau\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Laden = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Laden",
                                                                                         Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                         "\evsario\GEG-PRO-14\Anlagentechnik\")
                VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern = INI_Version.ReadString("Verzeichnisse", "Anlagentechnik_Speichern",
                                                                                             Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                                                                                             "\evsario\GEG-PRO-14\Anlagentechnik\")

        End Select


    End Sub

    ''' <summary>
    ''' Sets module flags and language options to fixed values that do not depend on Hersteller. It
    ''' also clears Dateiname and Bildnummer, so calling it after a project has been opened drops
    ''' the current file name.
    ''' </summary>
    Public Sub Registrierung_Setzen()
        ' Light_Demo_setzen never touches Sommerlicher_Waermeschutz, Beleuchtung, Warmwasser or
        ' Heizung, so these four stay True in every edition once this method has run.
        VB_Version.Registrierung.Sommerlicher_Waermeschutz = True
        VB_Version.Registrierung.Versorgungsbereich_Beleuchtung = True
        VB_Version.Registrierung.Versorgungsbereich_Warmwasser = True
        VB_Version.Registrierung.Versorgungsbereich_Heizung = True
        VB_Version.Registrierung.Versorgungsbereich_Luftaufbereitung = True
        VB_Version.Registrierung.Versorgungsbereich_Klima = True
        ' KWK and Wohnungslueftung start False here, and Light_Demo_setzen also sets them False,
        ' so no method in this module ever turns them on.
        VB_Version.Registrierung.Versorgungsbereich_KWK = False
        VB_Version.Registrierung.Versorgungsbereich_Wohnungslueftung = False

        ' The three Bauteil flags also start False. Light_Demo_setzen clears Wintergarten and TWD
        ' again but leaves Bauteil_CAD alone, and no method here switches any of them on.
        VB_Version.Registrierung.Bauteil_CAD = False
        VB_Version.Registrierung.Bauteil_Wintergarten = False
        VB_Version.Registrierung.Bauteil_TWD = False
        ' Onlineberechnung is set True on every call, and no other method in this module reads or
        ' changes it.
        VB_Version.Onlineberechnung = True
        ' Bildnummer goes back to 0 on each call, and no other method here changes it.
        VB_Version.Bildnummer = 0
        VB_Allgemein.Dateiname = ""
        ' English is the only extra language switched on here. French, Spanish, Polish and Russian
        ' are all False, and no method in this module enables them.
        VB_Version.Registrierung.Englisch = True
        VB_Version.Registrierung.Franzoesisch = False
        VB_Version.Registrierung.Spanisch = False
        VB_Version.Registrierung.Polnisch = False
        VB_Version.Registrierung.Russisch = False
    End Sub


    ''' <summary>
    ''' Dispatches on VB_Version.Typ as Version_Setzen left it. Each edition type calls two
    ''' registration methods that write the same class key with identical values, and each method
    ''' adds its own extension. Each method catches its own exceptions, so a failure in the first
    ''' still lets the second run, and neither reports failure to this caller.
    ''' </summary>
    Public Sub Verknuepfung_Setzen()
        ' Typ values other than 6 and 7, including a Typ never assigned because Hersteller matched
        ' no edition, register no file types. Each edition type registers its project extension
        ' and its import extension.
        Select Case VB_Version.Typ
            Case 6
                ' Both calls rewrite the Nichtwohnbau class before mapping their extension, so
                ' calling them in the other order leaves the same registry content.
                Verknuepfung_NWB_Setzen()
                Verknuepfung_NWB_Import_Setzen()
            Case 7
                ' Mirrors the Nichtwohnbau branch: .wb1 is mapped first and .e41 second, and both
                ' end up pointing at the same Wohnbau class.
                Verknuepfung_WB_Setzen()
                Verknuepfung_WB_Import_Setzen()
        End Select
    End Sub

    ''' <summary>
    ''' Registers .wb1 under the class "GEG-PRO Wohnbau", so opening such a file starts Start.exe
    ''' with the file path in place of %1. Class name, description and icon are fixed strings, so
    ''' every Wohnbau edition registers the same class whatever its Programmname.
    ''' </summary>
    Public Sub Verknuepfung_WB_Setzen()
        ' Declared outside the Try and initialised to Nothing, so the Finally block can see both
        ' variables and skip any key that was never opened.
        Dim subKey As RegistryKey = Nothing
        Dim baseKey As RegistryKey = Nothing
        Try
            ' classAndDescription is only the text written as the default value of the class key.
            ' className names the key itself and is also what the extension key stores, so
            ' renaming the class means changing className, while the description may differ from
            ' it without breaking the link.
            Dim classAndDescription As String = "GEG-PRO Wohnbau"
            ' Start.exe is taken from the running program's own folder, so the association points
            ' to the installation that registered it last; a later run from another folder
            ' overwrites the command.
            Dim Openwith As String = My.Application.Info.DirectoryPath & "\Start.exe %1"
            Dim className As String = "GEG-PRO Wohnbau"
            Dim DefaultIcon As String = My.Application.Info.DirectoryPath & "\Start.exe"
            ' Kept as text because it is joined after a comma to the executable path, giving a
            ' value of the form path\Start.exe,0.
            Dim DefaultIconNr As String = "0"
            ' The extension is stored without its dot; the dot is added when the extension key is
            ' created, giving .wb1.
            Dim Dateiendung As String = "wb1"

            ' Writing below HKEY_CLASSES_ROOT can require administrator rights. Any exception,
            ' including a refused write, is caught below and the method returns, so start-up
            ' continues without that file association.
            baseKey = Registry.ClassesRoot.CreateSubKey(className)
            ' Passing Nothing as the value name sets the key's default value, which is where
            ' Windows reads a class description and, for an extension key, the class name.
            baseKey.SetValue(Nothing, classAndDescription)

            ' Both strings are fixed and non-empty here, so the DefaultIcon key is always written.
            ' ",0" selects the first icon in Start.exe.
            If DefaultIcon <> "" And DefaultIconNr <> "" Then
                subKey = baseKey.CreateSubKey("DefaultIcon")
                subKey.SetValue(Nothing, DefaultIcon & "," & DefaultIconNr)
                ' The DefaultIcon key is closed here, but subKey still refers to it until the next
                ' assignment. If that assignment throws, the Finally block calls Close on the
                ' already closed key, which has no further effect.
                subKey.Close()
            End If

            ' Explorer runs this open command when a file of the type is opened, replacing %1 with
            ' the file's path.
            subKey = baseKey.CreateSubKey("shell\open\command")
            ' The open-command key stays in subKey and is closed only by the Finally block, since
            ' no explicit Close follows it.
            subKey.SetValue(Nothing, Openwith)

            ' The extension key is written last and only names the class. It is therefore linked
            ' after the class keys exist, and if an earlier step throws, the extension is left
            ' unchanged.
            baseKey.Close()
            ' baseKey is closed and then reused for the extension key, so the Finally block closes
            ' whichever of the two keys was assigned last.
            baseKey = Registry.ClassesRoot.CreateSubKey("." & Dateiendung)
            baseKey.SetValue(Nothing, className)
        Catch ex As Exception
            ' Exit Sub inside Catch still runs the Finally block before the method returns, so
            ' open keys are closed on failure too. The exception is discarded, and the caller is
            ' not told whether the association was written.
            Exit Sub
        Finally
            If subKey IsNot Nothing Then subKey.Close()
            If baseKey IsNot Nothing Then baseKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same class as Verknuepfung_WB_Setzen, so running both rewrites the class key with
    ''' identical values and maps .e41 to it as well. Both extensions then share the icon and the
    ''' open command.
    ''' </summary>
    Public Sub Verknuepfung_WB_Import_Setzen()
        ' Apart from the extension string, every statement matches Verknuepfung_WB_Setzen. A
        ' change to the class name, icon or open command has to be made in both methods, or
        ' whichever runs last decides what the class holds.
        Dim subKey As RegistryKey = Nothing
        Dim baseKey As RegistryKey = Nothing
        Try
            Dim classAndDescription As String = "GEG-PRO Wohnbau"
            Dim Openwith As String = My.Application.Info.DirectoryPath & "\Start.exe %1"
            Dim className As String = "GEG-PRO Wohnbau"
            Dim DefaultIcon As String = My.Application.Info.DirectoryPath & "\Start.exe"
            Dim DefaultIconNr As String = "0"
            ' The only value that differs from Verknuepfung_WB_Setzen; the dot is added when the
            ' key is created, giving .e41.
            Dim Dateiendung As String = "e41"

            baseKey = Registry.ClassesRoot.CreateSubKey(className)
            baseKey.SetValue(Nothing, classAndDescription)

            If DefaultIcon <> "" And DefaultIconNr <> "" Then
                subKey = baseKey.CreateSubKey("DefaultIcon")
                subKey.SetValue(Nothing, DefaultIcon & "," & DefaultIconNr)
                subKey.Close()
            End If

            subKey = baseKey.CreateSubKey("shell\open\command")
            subKey.SetValue(Nothing, Openwith)

            baseKey.Close()
            ' After this write, .e41 and .wb1 both name the Wohnbau class, so the class-level icon
            ' and open command serve both extensions.
            baseKey = Registry.ClassesRoot.CreateSubKey("." & Dateiendung)
            baseKey.SetValue(Nothing, className)
        Catch ex As Exception
            ' As in the other registration methods, the failure is discarded and Finally still
            ' closes whatever keys were opened.
            Exit Sub
        Finally
            If subKey IsNot Nothing Then subKey.Close()
            If baseKey IsNot Nothing Then baseKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Nichtwohnbau counterpart of Verknuepfung_WB_Setzen for .NWB. The same fixed class is used
    ''' for every Typ 6 edition, including the MITARO-18599 ones.
    ''' </summary>
    Public Sub Verknuepfung_NWB_Setzen()
        ' Same key layout and error handling as the Wohnbau methods, but under the Nichtwohnbau
        ' class name, so both classes can exist in HKEY_CLASSES_ROOT side by side.
        Dim subKey As RegistryKey = Nothing
        Dim baseKey As RegistryKey = Nothing
        Try
            Dim classAndDescription As String = "GEG-PRO Nichtwohnbau"
            Dim Openwith As String = My.Application.Info.DirectoryPath & "\Start.exe %1"
            Dim className As String = "GEG-PRO Nichtwohnbau"
            Dim DefaultIcon As String = My.Application.Info.DirectoryPath & "\Start.exe"
            Dim DefaultIconNr As String = "0"
            ' Registry key names are not case-sensitive, so the key .NWB also matches files ending
            ' in .nwb.
            Dim Dateiendung As String = "NWB"

            baseKey = Registry.ClassesRoot.CreateSubKey(className)
            baseKey.SetValue(Nothing, classAndDescription)

            If DefaultIcon <> "" And DefaultIconNr <> "" Then
                subKey = baseKey.CreateSubKey("DefaultIcon")
                subKey.SetValue(Nothing, DefaultIcon & "," & DefaultIconNr)
                subKey.Close()
            End If

            subKey = baseKey.CreateSubKey("shell\open\command")
            subKey.SetValue(Nothing, Openwith)

            baseKey.Close()
            ' The .NWB key is pointed at the class only after the class, its icon and its command
            ' have been written.
            baseKey = Registry.ClassesRoot.CreateSubKey("." & Dateiendung)
            baseKey.SetValue(Nothing, className)
        Catch ex As Exception
            Exit Sub
        Finally
            If subKey IsNot Nothing Then subKey.Close()
            If baseKey IsNot Nothing Then baseKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Maps .e18 to the same Nichtwohnbau class as .NWB, so import files and project files open the
    ''' same way.
    ''' </summary>
    Public Sub Verknuepfung_NWB_Import_Setzen()
        Dim subKey As RegistryKey = Nothing
        Dim baseKey As RegistryKey = Nothing
        Try
            Dim classAndDescription As String = "GEG-PRO Nichtwohnbau"
            Dim Openwith As String = My.Application.Info.DirectoryPath & "\Start.exe %1"
            Dim className As String = "GEG-PRO Nichtwohnbau"
            Dim DefaultIcon As String = My.Application.Info.DirectoryPath & "\Start.exe"
            Dim DefaultIconNr As String = "0"
            ' Differs from Verknuepfung_NWB_Setzen only in this extension; the dot is added when
            ' the key is created, giving .e18.
            Dim Dateiendung As String = "e18"

            baseKey = Registry.ClassesRoot.CreateSubKey(className)
            baseKey.SetValue(Nothing, classAndDescription)

            If DefaultIcon <> "" And DefaultIconNr <> "" Then
                subKey = baseKey.CreateSubKey("DefaultIcon")
                subKey.SetValue(Nothing, DefaultIcon & "," & DefaultIconNr)
                subKey.Close()
            End If

            subKey = baseKey.CreateSubKey("shell\open\command")
            subKey.SetValue(Nothing, Openwith)

            baseKey.Close()
            baseKey = Registry.ClassesRoot.CreateSubKey("." & Dateiendung)
            ' Once written, .e18 and .NWB resolve to one class, so any later change to that
            ' class's open command affects both extensions.
            baseKey.SetValue(Nothing, className)
        Catch ex As Exception
            Exit Sub
        Finally
            If subKey IsNot Nothing Then subKey.Close()
            If baseKey IsNot Nothing Then baseKey.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Must run after Registrierung_Setzen. It switches off Luftaufbereitung and Klima, which
    ''' Registrierung_Setzen turns on, and a later call to Registrierung_Setzen would enable them
    ''' again.
    ''' </summary>
    Public Sub Light_Demo_setzen()

        ' Light comes from Version_Setzen, where every listed edition sets it to False, so for
        ' those editions this block does not run.
        If VB_Version.Light = True Then
            ' Each of the eight VB_Anzahl_BT_ counters, from Wand to Abseite, is set to 20.
            ' Outside the Light branch this method leaves them at whatever value they already
            ' held.
            VB_Anzahl_BT_Wand = 20
            VB_Anzahl_BT_Fenster = 20
            VB_Anzahl_BT_Sohle = 20
            VB_Anzahl_BT_Decke = 20
            VB_Anzahl_BT_Dach = 20
            VB_Anzahl_BT_Dachfenster = 20
            VB_Anzahl_BT_Keller = 20
            VB_Anzahl_BT_Abseite = 20
            ' Wintergarten, TWD, KWK and Wohnungslueftung are already False after
            ' Registrierung_Setzen; clearing them again keeps them False in the Light case even if
            ' they were turned on in between.
            VB_Version.Registrierung.Bauteil_Wintergarten = False
            VB_Version.Registrierung.Bauteil_TWD = False
            VB_Version.Registrierung.Versorgungsbereich_Luftaufbereitung = False
            VB_Version.Registrierung.Versorgungsbereich_Klima = False
            VB_Version.Registrierung.Versorgungsbereich_KWK = False
            VB_Version.Registrierung.Versorgungsbereich_Wohnungslueftung = False
        End If
    End Sub

    ''' <summary>
    ''' Optik comes from Version_Setzen and is 0 in every listed edition. Select Case compares the
    ''' Single exactly, so a value such as 0.5 falls into Case Else. This is the only style method
    ''' where Optik 1 gives a different result, the VisualStudio2005 view style.
    ''' </summary>
    Public Sub ExplorerBarStyle(ByVal Optik As Single, ByVal Bar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar)
        ' Case 0 and Case Else set identical values, so only an Optik of exactly 1 changes the
        ' result. For Optik 0 or 2 the bar gets OutlookNavigationPane with the Office2003 view.
        Select Case Optik
            Case 0
                ' Style is OutlookNavigationPane in all three branches; only ViewStyle depends on
                ' Optik.
                Bar.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.OutlookNavigationPane
                Bar.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2003
            Case 1
                Bar.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.OutlookNavigationPane
                Bar.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.VisualStudio2005
            Case Else
                Bar.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.OutlookNavigationPane
                Bar.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2003
        End Select
    End Sub

    ''' <summary>
    ''' Every Optik value currently gets the same style here and in the style methods below. A
    ''' distinct look needs its own Case with different settings.
    ''' </summary>
    Public Sub TabbedMdiStyle(ByVal Optik As Single, ByVal Tab As Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager)
        ' The Single is compared numerically with the literals, so 1.0 matches Case 0, 1 while 1.5
        ' goes to Case Else; both branches currently set the same view style.
        Select Case Optik
            Case 0, 1
                Tab.ViewStyle = Infragistics.Win.UltraWinTabbedMdi.ViewStyle.Office2003
            Case Else
                Tab.ViewStyle = Infragistics.Win.UltraWinTabbedMdi.ViewStyle.Office2003
        End Select
    End Sub

    ''' <summary>
    ''' Assigns the hintergrund_blau_2 resource to the given form's BackgroundImage for every Optik,
    ''' replacing any background image the form already had, including one set in its designer.
    ''' </summary>
    Public Sub FormHintergrundBild(ByVal Optik As Single, ByVal Fm As Form)
        Select Case Optik
            Case 0, 1
                Fm.BackgroundImage = My.Resources.hintergrund_blau_2
            Case Else
                Fm.BackgroundImage = My.Resources.hintergrund_blau_2
        End Select
    End Sub

    ''' <summary>
    ''' Must return the same image that FormHintergrundBild assigns for the same Optik, or forms and
    ''' other uses of the background will differ.
    ''' </summary>
    Public Function HintergrundBild(ByVal Optik As Single) As Image
        ' Both branches return the hintergrund_blau_2 resource, so callers get the same image for
        ' any Optik, and no path through the Function ends without a Return.
        Select Case Optik
            Case 0, 1
                Return My.Resources.hintergrund_blau_2
            Case Else
                Return My.Resources.hintergrund_blau_2
        End Select

    End Function

    ''' <summary>
    ''' Applies the same three settings to the tab control for any Optik: the Office2003 view style,
    ''' the PropertyPage2003 style and a transparent tab header area.
    ''' </summary>
    Public Sub TabStyle(ByVal Optik As Single, ByVal Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl)
        Select Case Optik
            Case 0, 1
                Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
                Tab.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.PropertyPage2003
                ' A transparent header area lets the parent's background, such as the image from
                ' FormHintergrundBild, show behind the tabs.
                Tab.TabHeaderAreaAppearance.BackColor = System.Drawing.Color.Transparent
            Case Else
                Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
                Tab.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.PropertyPage2003
                Tab.TabHeaderAreaAppearance.BackColor = System.Drawing.Color.Transparent
        End Select
    End Sub

    ''' <summary>
    ''' Sets AliceBlue as the form's BackColor in both branches. This call and FormHintergrundBild
    ''' set separate properties, so they can run in either order.
    ''' </summary>
    Public Sub FormHintergrundFarbe(ByVal Optik As Single, ByVal Fm As Form)
        Select Case Optik
            Case 0, 1
                Fm.BackColor = System.Drawing.Color.AliceBlue
            Case Else
                Fm.BackColor = System.Drawing.Color.AliceBlue
        End Select
    End Sub

    ''' <summary>
    ''' Every Optik gives the Office2007 group box view, while the tab controls and explorer bar in
    ''' this module use Office2003 styles.
    ''' </summary>
    Public Sub GroupBoxStyle(ByVal Optik As Single, ByVal Box As Infragistics.Win.Misc.UltraGroupBox)
        Select Case Optik
            Case 0, 1
                Box.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
            Case Else
                Box.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        End Select
    End Sub

    ''' <summary>
    ''' Sets the Office2007 display style and the same two delays in both branches, so every tooltip
    ''' this manager shows uses one timing whatever the Optik.
    ''' </summary>
    Public Sub ToolTipDisplayStyle(ByVal Optik As Single, ByVal ToolTip As UltraToolTipManager)
        Select Case Optik
            Case 0, 1
                ToolTip.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.Office2007
                ' Both delays are in milliseconds: a tip appears after 0.75 s and closes after 5
                ' s.
                ToolTip.AutoPopDelay = 5000
                ToolTip.InitialDelay = 750
            Case Else
                ToolTip.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.Office2007
                ToolTip.AutoPopDelay = 5000
                ToolTip.InitialDelay = 750

        End Select
    End Sub
End Module
