''' <summary>
''' A dialog that edits the lighting detail values of one entry in the shared VB_Zonen collection,
''' chosen by the index passed to the constructor. The constructor stores that index, applies the
''' styling and localized captions. Load copies the zone's flags and numbers into checkboxes and
''' text boxes, OK converts the texts back with CSng and writes them into the same entry before
''' closing, and Cancel closes without writing. Checkbox handlers keep the monthly distribution
''' exclusive of the two daylight options and enable only the fields of checked options, while a
''' shared LostFocus handler replaces non-numeric input with 0.
''' </summary>
Public Class Form_Anlage_Beleuchtung_Detailwerte
    ''' <summary>
    ''' Zone index from the constructor, held as a Single and passed unchanged to VB_Zonen in both
    ''' Load and OK, so both address the same entry.
    ''' </summary>
    Private VB_Nummer_Zonen As Single
    Public Sub New(ByVal Nummer_Zonen As Single)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Any failure while styling or captioning shows message and stack trace in a box; the form
        ' is still constructed, with only the captions set before the failure.
        Try
            ' Stored first, so Load and OK have the index even if a later caption lookup throws.
            VB_Nummer_Zonen = Nummer_Zonen

            ' Form background and group box style both follow the same Optik setting of
            ' VB_Version.
            FormHintergrundFarbe(Modul_Variablen.VB_Version.Optik, Me)
            GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Group_Detailwerte_Beleuchtung)

            ' Every caption goes through MySprache with a settings key; title and group box share
            ' one key, and the three checkboxes share the Anwenden key.
            Me.Text = MySprache(My.Settings.Beschriftung_Detailwerte_Beleuchtung)
            Group_Detailwerte_Beleuchtung.Text = MySprache(My.Settings.Beschriftung_Detailwerte_Beleuchtung)
            Label_Tageslichtbereich.Text = MySprache(My.Settings.Beschriftung_Tageslichtbereich)
            Check_Tageslichtbereich.Text = MySprache(My.Settings.Beschriftung_Anwenden)
            Label_Tageslichtbereich_ATL.Text = MySprache(My.Settings.Beschriftung_Tageslichtbereich_ATL)
            Label_Tageslichtbereich_AKTL.Text = MySprache(My.Settings.Beschriftung_Tageslichtbereich_AKTL)
            Label_oben_Tageslichtversorgungsfaktor.Text = MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor)
            Check_Tageslichtversorgungsfaktor.Text = MySprache(My.Settings.Beschriftung_Anwenden)
            Label_Tageslichtversorgungsfaktor.Text = MySprache(My.Settings.Beschriftung_Tageslichtversorgungsfaktor)
            Label_Beleuchtungskontrollsystemfaktor.Text = MySprache(My.Settings.Beschriftung_Faktor_Beleuchtungskontrollsystem)
            Label_Nutzenergiebedarf.Text = MySprache(My.Settings.Beschriftung_Verteilung)
            Check_Nutzenergiebedarf.Text = MySprache(My.Settings.Beschriftung_Anwenden)
            ' Month labels for the twelve distribution text boxes, January to December in order.
            Label_Nutzenergiebedarf_Januar.Text = MySprache(My.Settings.Beschriftung_Jan)
            Label_Nutzenergiebedarf_Februar.Text = MySprache(My.Settings.Beschriftung_Feb)
            Label_Nutzenergiebedarf_Maerz.Text = MySprache(My.Settings.Beschriftung_Mrz)
            Label_Nutzenergiebedarf_April.Text = MySprache(My.Settings.Beschriftung_Apr)
            Label_Nutzenergiebedarf_Mai.Text = MySprache(My.Settings.Beschriftung_Mai)
            Label_Nutzenergiebedarf_Juni.Text = MySprache(My.Settings.Beschriftung_Jun)
            Label_Nutzenergiebedarf_Juli.Text = MySprache(My.Settings.Beschriftung_Jul)
            Label_Nutzenergiebedarf_August.Text = MySprache(My.Settings.Beschriftung_Aug)
            Label_Nutzenergiebedarf_September.Text = MySprache(My.Settings.Beschriftung_Sep)
            Label_Nutzenergiebedarf_Oktober.Text = MySprache(My.Settings.Beschriftung_Okt)
            Label_Nutzenergiebedarf_November.Text = MySprache(My.Settings.Beschriftung_Nov)
            Label_Nutzenergiebedarf_Dezember.Text = MySprache(My.Settings.Beschriftung_Dez)
            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    Private Sub Form_Anlage_Beleuchtung_Detailwerte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' VB_Zonen is indexed with the stored number; if that throws, the catch below reports
            ' it and the controls keep their designer values.
            With VB_Zonen(VB_Nummer_Zonen)
                ' Setting Checked raises CheckedChanged only when the value actually changes, and
                ' those handlers enable fields and uncheck the opposite option. The order matters:
                ' with stored flags True, False, True, the third assignment clears the first box,
                ' so only the monthly box stays checked. A flag equal to the designer state raises
                ' no event, and its fields keep their designer Enabled state.
                Check_Tageslichtbereich.Checked = .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv
                ' CStr formats with the current culture, matching the CSng parsing in OK, so a
                ' round trip keeps the value.
                Text_Tageslichtbereich_ATL.Text = CStr(.Beleuchtung_Detailwerte.Tageslichtbereich_ATL)
                Text_Tageslichtbereich_AKTL.Text = CStr(.Beleuchtung_Detailwerte.Tageslichtbereich_AKTL)
                Check_Tageslichtversorgungsfaktor.Checked = .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv
                Text_Tageslichtversorgungsfaktor.Text = CStr(.Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor)
                Text_Beleuchtungskontrollsystemfaktor.Text = CStr(.Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor)
                Check_Nutzenergiebedarf.Checked = .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv
                Text_Nutzenergiebedarf_Januar.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Januar)
                Text_Nutzenergiebedarf_Februar.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Februar)
                Text_Nutzenergiebedarf_Maerz.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Maerz)
                Text_Nutzenergiebedarf_April.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.April)
                Text_Nutzenergiebedarf_Mai.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Mai)
                Text_Nutzenergiebedarf_Juni.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Juni)
                Text_Nutzenergiebedarf_Juli.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Juli)
                Text_Nutzenergiebedarf_August.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.August)
                Text_Nutzenergiebedarf_September.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.September)
                Text_Nutzenergiebedarf_Oktober.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Oktober)
                Text_Nutzenergiebedarf_November.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.November)
                Text_Nutzenergiebedarf_Dezember.Text = CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Dezember)
            End With
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Closes without touching VB_Zonen, so the zone keeps its previous values.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fields are written one by one in this order; when a conversion throws, those before it
    ''' already hold the new values and those after it keep their old ones.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Try
            With VB_Zonen(VB_Nummer_Zonen)
                .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv = Check_Tageslichtbereich.Checked
                ' CSng parses with the current culture, so with a comma-decimal culture the text
                ' "1,5" gives 1.5. Disabled boxes are read and saved as well.
                .Beleuchtung_Detailwerte.Tageslichtbereich_ATL = CSng(Text_Tageslichtbereich_ATL.Text)
                .Beleuchtung_Detailwerte.Tageslichtbereich_AKTL = CSng(Text_Tageslichtbereich_AKTL.Text)
                .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv = Check_Tageslichtversorgungsfaktor.Checked
                .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor = CSng(Text_Tageslichtversorgungsfaktor.Text)
                .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor = CSng(Text_Beleuchtungskontrollsystemfaktor.Text)
                ' The three flags are saved exactly as shown, including any state forced by the
                ' exclusivity handlers.
                .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = Check_Nutzenergiebedarf.Checked
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.Januar = CSng(Text_Nutzenergiebedarf_Januar.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.Februar = CSng(Text_Nutzenergiebedarf_Februar.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.Maerz = CSng(Text_Nutzenergiebedarf_Maerz.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.April = CSng(Text_Nutzenergiebedarf_April.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.Mai = CSng(Text_Nutzenergiebedarf_Mai.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juni = CSng(Text_Nutzenergiebedarf_Juni.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juli = CSng(Text_Nutzenergiebedarf_Juli.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.August = CSng(Text_Nutzenergiebedarf_August.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.September = CSng(Text_Nutzenergiebedarf_September.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.Oktober = CSng(Text_Nutzenergiebedarf_Oktober.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.November = CSng(Text_Nutzenergiebedarf_November.Text)
                .Beleuchtung_Detailwerte.Nutzenergiebedarf.Dezember = CSng(Text_Nutzenergiebedarf_Dezember.Text)
            End With
        Catch ex As Exception
            ' Shows the conversion error; execution continues to the Close below.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
        ' Runs after the Try block whether or not every value was written.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checking the monthly box clears both daylight boxes, whose own handlers then run their Else
    ''' branches and disable their fields; no handler calls back into this one, so the chain ends
    ''' there. Unchecking only disables the month boxes and leaves the other checkboxes alone.
    ''' </summary>
    Private Sub Check_Nutzenergiebedarf_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Nutzenergiebedarf.CheckedChanged
        If Check_Nutzenergiebedarf.Checked Then
            Check_Tageslichtbereich.Checked = False
            Check_Tageslichtversorgungsfaktor.Checked = False
            Text_Nutzenergiebedarf_Januar.Enabled = True
            Text_Nutzenergiebedarf_Februar.Enabled = True
            Text_Nutzenergiebedarf_Maerz.Enabled = True
            Text_Nutzenergiebedarf_April.Enabled = True
            Text_Nutzenergiebedarf_Mai.Enabled = True
            Text_Nutzenergiebedarf_Juni.Enabled = True
            Text_Nutzenergiebedarf_Juli.Enabled = True
            Text_Nutzenergiebedarf_August.Enabled = True
            Text_Nutzenergiebedarf_September.Enabled = True
            Text_Nutzenergiebedarf_Oktober.Enabled = True
            Text_Nutzenergiebedarf_November.Enabled = True
            Text_Nutzenergiebedarf_Dezember.Enabled = True
        Else
            Text_Nutzenergiebedarf_Januar.Enabled = False
            Text_Nutzenergiebedarf_Februar.Enabled = False
            Text_Nutzenergiebedarf_Maerz.Enabled = False
            Text_Nutzenergiebedarf_April.Enabled = False
            Text_Nutzenergiebedarf_Mai.Enabled = False
            Text_Nutzenergiebedarf_Juni.Enabled = False
            Text_Nutzenergiebedarf_Juli.Enabled = False
            Text_Nutzenergiebedarf_August.Enabled = False
            Text_Nutzenergiebedarf_September.Enabled = False
            Text_Nutzenergiebedarf_Oktober.Enabled = False
            Text_Nutzenergiebedarf_November.Enabled = False
            Text_Nutzenergiebedarf_Dezember.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The two daylight options may be checked together; each is exclusive only of the monthly
    ''' distribution.
    ''' </summary>
    Private Sub Check_Tageslichtbereich_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Tageslichtbereich.CheckedChanged
        If Check_Tageslichtbereich.Checked Then
            ' Unchecking the monthly box here runs its Else branch, which disables the twelve
            ' month fields.
            Check_Nutzenergiebedarf.Checked = False
            Text_Tageslichtbereich_ATL.Enabled = True
            Text_Tageslichtbereich_AKTL.Enabled = True
        Else
            Text_Tageslichtbereich_ATL.Enabled = False
            Text_Tageslichtbereich_AKTL.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the daylight area handler, for the supply factor group.
    ''' </summary>
    Private Sub Check_Tageslichtversorgungsfaktor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Tageslichtversorgungsfaktor.CheckedChanged
        If Check_Tageslichtversorgungsfaktor.Checked Then
            Check_Nutzenergiebedarf.Checked = False
            Text_Tageslichtversorgungsfaktor.Enabled = True
            ' The lighting control system factor box is tied to this checkbox and has no checkbox
            ' of its own.
            Text_Beleuchtungskontrollsystemfaktor.Enabled = True
        Else
            Text_Tageslichtversorgungsfaktor.Enabled = False
            Text_Beleuchtungskontrollsystemfaktor.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' One handler for all sixteen value boxes; sender is an Object, so Text and Select are
    ''' resolved at run time.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Nutzenergiebedarf_Februar.LostFocus, Text_Tageslichtbereich_AKTL.LostFocus, Text_Tageslichtbereich_ATL.LostFocus, Text_Nutzenergiebedarf_Januar.LostFocus, Text_Nutzenergiebedarf_Maerz.LostFocus, Text_Nutzenergiebedarf_Mai.LostFocus, Text_Nutzenergiebedarf_Juni.LostFocus, Text_Nutzenergiebedarf_Juli.LostFocus, Text_Nutzenergiebedarf_September.LostFocus, Text_Nutzenergiebedarf_Oktober.LostFocus, Text_Nutzenergiebedarf_November.LostFocus, Text_Nutzenergiebedarf_Dezember.LostFocus, Text_Nutzenergiebedarf_August.LostFocus, Text_Nutzenergiebedarf_April.LostFocus, Text_Beleuchtungskontrollsystemfaktor.LostFocus, Text_Tageslichtversorgungsfaktor.LostFocus
        ' IsNumeric follows the current culture; an empty box is not numeric, so it is filled with
        ' 0 as well, which lets CSng in OK convert it.
        If Not IsNumeric(sender.Text) Then
            ' The number 0 is converted to the text "0"; Select then moves the focus back to the
            ' corrected box.
            sender.text = 0
            sender.select()
        Else
        End If
    End Sub

End Class
