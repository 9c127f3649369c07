' Builds temperature graphics of building component layer setups and runs List & Label report
' design, printing and export for the 4108 module. Bauteilaufbauten_Grafik_erzeugen copies one
' component's surface resistances, the climate set chosen by DIN_Norm_4108_3 and the filled layers
' of one layer area into a short-lived GlaserControl, which then produces a temperature picture.
' The menu handlers set Design and pass a template path under DatenPfadVorlagen to Design_4108 or
' Export_4108, which bind fresh data from GetGeneric_Druck_4108 to the shared ListLabel_SE. The
' print routines direct output into a named file, and Print_Seitenzahl reads the page count of
' such a file back through a hidden preview control. Every routine that calls Design or Print on
' ListLabel_SE sets LicensingInfo immediately before it.
Imports DLL_Structure.Class_Structure
Imports Steuerelement_Grafik_Anlage
Imports Glaserdiagramm
Imports System.IO.Path

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region " Variablen "

    ' Druckdateien an Druckfunktion übergeben da sonst Lizenzfehler kommt

#End Region

#Region "Funktionen 4108 Print"

    ''' <summary>
    ''' Bauteilnummer indexes VB_Bauteilaufbauten and Bildnummer is handed on to
    ''' Picture_nur_Temperatur. Schichtbereich chooses which row of Schichtaufbau supplies the
    ''' layers. A value outside 1 to 4 adds no layers and leaves Prozent and Schichtbereich unset on
    ''' the control, but a picture is still requested. Any exception is shown with its stack trace
    ''' and swallowed, so the caller cannot tell whether the picture was produced.
    ''' </summary>
    Private Sub Bauteilaufbauten_Grafik_erzeugen(ByVal Bauteilnummer As Single, ByVal Schichtbereich As Single, ByVal Bildnummer As Single)
        Try
            ' The control is created for this one picture and disposed when the Using block ends.
            ' All inputs must therefore be assigned on every call, because nothing carries over
            ' from an earlier call.
            Using Glaserdiagramm As New GlaserControl
            Glaserdiagramm.clear()

            Glaserdiagramm.Skalentyp = 0
            Glaserdiagramm.Beschriftung = 0
            Glaserdiagramm.Legende = 0
            Glaserdiagramm.DatenPfad = VB_Version.DatenPfadTemp

            With VB_Bauteilaufbauten(Bauteilnummer)
                Glaserdiagramm.RSI = .RSIWert
                Glaserdiagramm.RSE = .RSEWert

                Glaserdiagramm.DIN_Norm_4108_3 = .DIN_Norm_4108_3

                ' DIN_Norm_4108_3 = 0 takes the values from Klima and 1 takes them from
                ' Klima_2010. Any other value copies no climate, dew-point or saturation pressure
                ' values into the control, and it computes with whatever it holds after clear().
                Select Case .DIN_Norm_4108_3
                    Case 0
                        Glaserdiagramm.Tau_Temp_Innen = .Klima.Tau_Temp_Innen
                        Glaserdiagramm.Tau_Temp_Aussen = .Klima.Tau_Temp_Aussen
                        Glaserdiagramm.Tau_Feucht_Innen = .Klima.Tau_Feucht_Innen
                        Glaserdiagramm.Tau_Feucht_Aussen = .Klima.Tau_Feucht_Aussen
                        Glaserdiagramm.Tau_Dauer = .Klima.Tau_Dauer
                        Glaserdiagramm.Dunst_Temp_Innen = .Klima.Dunst_Temp_Innen
                        Glaserdiagramm.Dunst_Temp_Aussen = .Klima.Dunst_Temp_Aussen
                        Glaserdiagramm.Dunst_Feucht_Innen = .Klima.Dunst_Feucht_Innen
                        Glaserdiagramm.Dunst_Feucht_Aussen = .Klima.Dunst_Feucht_Aussen
                        Glaserdiagramm.Dunst_Dauer = .Klima.Dunst_Dauer

                        Glaserdiagramm.Tau_Wasserdampfteildruck_Innen = .Klima.Tau_Wasserdampfteildruck_Innen
                        Glaserdiagramm.Tau_Wasserdampfteildruck_Aussen = .Klima.Tau_Wasserdampfteildruck_Aussen
                        Glaserdiagramm.Dunst_Wasserdampfteildruck_Innen = .Klima.Dunst_Wasserdampfteildruck_Innen
                        Glaserdiagramm.Dunst_Wasserdampfteildruck_Aussen = .Klima.Dunst_Wasserdampfteildruck_Aussen

                        Glaserdiagramm.Dunst_Saettigungsdampfdruck_Taubereich_Wand = .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                        Glaserdiagramm.Dunst_Saettigungsdampfdruck_Taubereich_Dach = .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Dach
                    Case 1
                        Glaserdiagramm.Tau_Temp_Innen = .Klima_2010.Tau_Temp_Innen
                        Glaserdiagramm.Tau_Temp_Aussen = .Klima_2010.Tau_Temp_Aussen
                        Glaserdiagramm.Tau_Feucht_Innen = .Klima_2010.Tau_Feucht_Innen
                        Glaserdiagramm.Tau_Feucht_Aussen = .Klima_2010.Tau_Feucht_Aussen
                        Glaserdiagramm.Tau_Dauer = .Klima_2010.Tau_Dauer
                        Glaserdiagramm.Dunst_Temp_Innen = .Klima_2010.Dunst_Temp_Innen
                        Glaserdiagramm.Dunst_Temp_Aussen = .Klima_2010.Dunst_Temp_Aussen
                        Glaserdiagramm.Dunst_Feucht_Innen = .Klima_2010.Dunst_Feucht_Innen
                        Glaserdiagramm.Dunst_Feucht_Aussen = .Klima_2010.Dunst_Feucht_Aussen
                        Glaserdiagramm.Dunst_Dauer = .Klima_2010.Dunst_Dauer

                        Glaserdiagramm.Tau_Wasserdampfteildruck_Innen = .Klima_2010.Tau_Wasserdampfteildruck_Innen
                        Glaserdiagramm.Tau_Wasserdampfteildruck_Aussen = .Klima_2010.Tau_Wasserdampfteildruck_Aussen
                        Glaserdiagramm.Dunst_Wasserdampfteildruck_Innen = .Klima_2010.Dunst_Wasserdampfteildruck_Innen
                        Glaserdiagramm.Dunst_Wasserdampfteildruck_Aussen = .Klima_2010.Dunst_Wasserdampfteildruck_Aussen

                        Glaserdiagramm.Dunst_Saettigungsdampfdruck_Taubereich_Wand = .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                        Glaserdiagramm.Dunst_Saettigungsdampfdruck_Taubereich_Dach = .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach
                End Select

                ' The control receives the localized component label, not the numeric code. Only
                ' code 10 also turns on Dunst_Temp_Dach_Ja, so the roof saturation-pressure
                ' setting copied above matters for that type.
                Glaserdiagramm.Typ = Bauteilart(.Typ)

                Select Case .Typ
                    Case 10
                        Glaserdiagramm.Dunst_Temp_Dach_Ja = True
                    Case Else
                        Glaserdiagramm.Dunst_Temp_Dach_Ja = False
                End Select

                ' j walks all 15 layer slots of the chosen area, and i counts only the slots whose
                ' Material is not empty. As a result, Add always receives consecutive layer
                ' numbers starting at 1. For example, if slots 1, 2 and 5 are filled, Add is
                ' called with numbers 1, 2 and 3, and the empty slots 3 and 4 leave no gap.
                Dim i As Single
                Dim j As Single
                Select Case Schichtbereich
                    Case 1
                        i = 0
                        For j = 1 To 15
                            With .Schichtaufbau(1, j)
                                If .Material <> "" Then
                                    i = i + 1
                                    Glaserdiagramm.Add(i, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)

                                End If
                            End With
                        Next j

                        ' The area's percentage share is taken from the Prozent entry with the
                        ' same index as the layer row. The area number is passed as text.
                        Glaserdiagramm.Prozent = .Prozent(1)
                        Glaserdiagramm.Schichtbereich = "1"
                    Case 2
                        i = 0
                        For j = 1 To 15
                            With .Schichtaufbau(2, j)
                                If .Material <> "" Then
                                    i = i + 1
                                    Glaserdiagramm.Add(i, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)

                                End If
                            End With
                        Next j

                        Glaserdiagramm.Prozent = .Prozent(2)
                        Glaserdiagramm.Schichtbereich = "2"
                    Case 3
                        i = 0
                        For j = 1 To 15
                            With .Schichtaufbau(3, j)
                                If .Material <> "" Then
                                    i = i + 1
                                    Glaserdiagramm.Add(i, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)

                                End If
                            End With
                        Next j

                        Glaserdiagramm.Prozent = .Prozent(3)
                        Glaserdiagramm.Schichtbereich = "3"
                    Case 4
                        i = 0
                        For j = 1 To 15
                            With .Schichtaufbau(4, j)
                                If .Material <> "" Then
                                    i = i + 1
                                    Glaserdiagramm.Add(i, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)

                                End If
                            End With
                        Next j

                        Glaserdiagramm.Prozent = .Prozent(4)
                        Glaserdiagramm.Schichtbereich = "4"
                End Select

            End With

            ' Aktualisieren runs only after all properties and layers are set, and the picture is
            ' requested only after that. Reordering these calls would render from incomplete
            ' input.
            Glaserdiagramm.Aktualisieren()
            Glaserdiagramm.Picture_nur_Temperatur(Bildnummer)
            End Using

        Catch ex As Exception
            ' The error is only reported, and control returns normally to the caller.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Maps a component type code from 0 to 13 to a label in the current language by passing a
    ''' settings key through MySprache. Code 2 uses the key Beschriftung_Abseitenwand instead of a
    ''' numbered Typ key. Select Case compares the Single exactly, so a fractional value such as
    ''' 1.5, a negative value or any value above 13 falls to Case Else. That case returns the same
    ''' label as code 0.
    ''' </summary>
    Public Function Bauteilart(ByVal Typ As Single) As String
        Select Case Typ
            Case 0
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_0)
            Case 1
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_1)
            Case 2
                Return MySprache(My.Settings.Beschriftung_Abseitenwand)
            Case 3
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_3)
            Case 4
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_4)
            Case 5
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_5)
            Case 6
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_6)
            Case 7
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_7)
            Case 8
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_8)
            Case 9
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_9)
            Case 10
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_10)
            Case 11
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_11)
            Case 12
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_12)
            Case 13
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_13)
            Case Else
                Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_0)
        End Select

    End Function

#End Region

#Region "Druck 4108"

    ''' <summary>
    ''' Each Vorlage handler opens the List &amp; Label designer on its own .lst template. The
    ''' template path is built by appending "\Vorlagen\" and the file name to DatenPfadVorlagen.
    ''' </summary>
    Private Sub Menu_Vorlage_Warmwasser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Warmwasser.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Warmwasser.lst")

    End Sub

    ''' <summary>
    ''' Each Export handler passes a base name and a semicolon-separated list of the export formats
    ''' that are allowed. Export_4108 restricts the export dialog to exactly these formats.
    ''' </summary>
    Private Sub Menu_Export_Warmwasser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Warmwasser.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Warmwasser.lst", "Warmwasser", "PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Heizung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Heizung.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Heizung.lst")

    End Sub

    Private Sub Menu_Export_Heizung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Heizung.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Heizung.lst", "Heizung", "PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Lueftung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Lueftung.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Lueftung.lst")

    End Sub

    Private Sub Menu_Export_Lueftung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Lueftung.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Lueftung.lst", "Lueftung", "PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Klima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Klima.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Klima.lst")

    End Sub

    Private Sub Menu_Export_Klima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Klima.Click
        Design = True
        ' The Klima, Sommerlicher_Waermeschutz and Normen exports also allow RTF. The Warmwasser,
        ' Heizung and Lueftung exports do not.
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Klima.lst", "Klima", "RTF;PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_SommerlicherWaermeschutz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_SommerlicherWaermeschutz.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Sommerlicher_Waermeschutz.lst")

    End Sub

    Private Sub Menu_Export_SommerlicherWaermeschutz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_SommerlicherWaermeschutz.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Sommerlicher_Waermeschutz.lst", "Sommerlicher_Waermeschutz", "RTF;PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Deckblatt_Anbau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Deckblatt_Anbau.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Deckblatt_Anbau.lst")

    End Sub

    Private Sub Menu_Vorlage_Deckblatt_Bauteilnachweis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Deckblatt_Bauteilnachweis.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Deckblatt_Bauteilnachweis.lst")

    End Sub

    Private Sub Menu_Vorlage_Bauteilnachweis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Bauteilnachweis.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteilnachweis.lst")

    End Sub

    Private Sub Menu_Vorlage_Normen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Normen.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Normen.lst")

    End Sub

    Private Sub Menu_Export_Normen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Normen.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Normen.lst", "Normen", "RTF;PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Energieausweis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Energieausweis.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Energieausweis.lst")

    End Sub

    Private Sub Menu_Export_Energieausweis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Energieausweis.Click
        Design = True
        ' The Energieausweis export leaves out XLS and allows only PDF, XPS and JPEG output.
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Energieausweis.lst", "Energieausweis", "PDF;XPS;PICTURE_JPEG")

    End Sub

    ''' <summary>
    ''' Prints a list project straight into the file named by Ausgabedatei. Existing export options
    ''' are cleared first so that settings from an earlier job do not apply to this one. The routine
    ''' binds no data itself, so the report uses whatever data source was last bound to
    ''' ListLabel_SE. Errors appear only as an information box.
    ''' </summary>
    Private Sub Print_4108(ByVal Vorlagedatei As String, ByVal Ausgabedatei As String)
        Try
            ListLabel_SE.LicensingInfo = List_Label_Lizenz
            ListLabel_SE.ExportOptions.Clear()
            ListLabel_SE.Core.LlSetOptionString(combit.Reporting.LlOptionString.ExportJobFilename, Ausgabedatei)

            ' The box type -1 is cast into LlBoxType and passed with no parent window and empty
            ' strings. Direct mode combined with ShowFileMenu controls how the job is started.
            ListLabel_SE.Print(combit.Reporting.LlProject.List, Vorlagedatei, False, combit.Reporting.LlPrintMode.Direct Or combit.Reporting.LlPrintMode.ShowFileMenu, CType(-1, combit.Reporting.LlBoxType), "", False, "")

        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The print data is fetched and bound outside the Try block. An exception from
    ''' GetGeneric_Druck_4108 or SetDataBinding is therefore not caught here and reaches the click
    ''' handler. AutoMasterMode.AsVariables exposes the bound master data as report variables in the
    ''' designer.
    ''' </summary>
    Private Sub Design_4108(ByVal Vorlagedatei As String)

        Dim Liste_Druck As List(Of Class_Druck_4108) = GetGeneric_Druck_4108()

        ListLabel_SE.SetDataBinding(Liste_Druck, String.Empty)
        ListLabel_SE.AutoMasterMode = combit.Reporting.LlAutoMasterMode.AsVariables

        Try
            ListLabel_SE.LicensingInfo = List_Label_Lizenz
            ListLabel_SE.Design("0", combit.Reporting.LlProject.List, Vorlagedatei, False)

        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Export_4108 follows the same binding steps as Design_4108. It then limits the allowed export
    ''' formats to the Exports string before starting the job in export mode. The job uses a
    ''' standard wait box owned by this form and the title "Seitenexport". Unlike the print
    ''' routines, it does not clear ExportOptions first.
    ''' </summary>
    Private Sub Export_4108(ByVal Vorlagedatei As String, ByVal Dateiname As String, ByVal Exports As String)

        Dim Liste_Druck As List(Of Class_Druck_4108) = GetGeneric_Druck_4108()

        ListLabel_SE.SetDataBinding(Liste_Druck, String.Empty)
        ListLabel_SE.AutoMasterMode = combit.Reporting.LlAutoMasterMode.AsVariables

        Try
            ListLabel_SE.LicensingInfo = List_Label_Lizenz
            ListLabel_SE.Core.LlSetOptionString(combit.Reporting.LlOptionString.ExportsAllowed, Exports)
            ListLabel_SE.Print(0, combit.Reporting.LlProject.List, Vorlagedatei, False, combit.Reporting.LlPrintMode.Export, combit.Reporting.LlBoxType.StandardWait, Me.Handle, "Seitenexport", True, "")

        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' This is the table-of-contents counterpart of Print_4108. Unlike Print_4108, it first binds
    ''' the list from GetGeneric_Druck_4108_Inhaltsverzeichnis, again outside the Try block, and
    ''' then prints directly into Ausgabedatei.
    ''' </summary>
    Private Sub Print_Inhaltsverzeichnis_4108(ByVal Vorlagedatei As String, ByVal Ausgabedatei As String)

        Dim Liste_Inhaltsverzeichnis As List(Of Class_Druck_4108_Inhaltsverzeichnis) = GetGeneric_Druck_4108_Inhaltsverzeichnis()

        ListLabel_SE.SetDataBinding(Liste_Inhaltsverzeichnis, String.Empty)
        ListLabel_SE.AutoMasterMode = combit.Reporting.LlAutoMasterMode.AsVariables
        Try
            ListLabel_SE.LicensingInfo = List_Label_Lizenz
            ListLabel_SE.ExportOptions.Clear()
            ListLabel_SE.Core.LlSetOptionString(combit.Reporting.LlOptionString.ExportJobFilename, Ausgabedatei)

            ListLabel_SE.Print(combit.Reporting.LlProject.List, Vorlagedatei, False, combit.Reporting.LlPrintMode.Direct Or combit.Reporting.LlPrintMode.ShowFileMenu, CType(-1, combit.Reporting.LlBoxType), "", False, "")

        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the designer for a table-of-contents template, using the same binding and master mode
    ''' as the print routine above, so designed fields match what is printed.
    ''' </summary>
    Private Sub Design_Inhaltsverzeichnis_4108(ByVal Vorlagedatei As String)

        Dim Liste_Inhaltsverzeichnis As List(Of Class_Druck_4108_Inhaltsverzeichnis) = GetGeneric_Druck_4108_Inhaltsverzeichnis()

        ListLabel_SE.SetDataBinding(Liste_Inhaltsverzeichnis, String.Empty)
        ListLabel_SE.AutoMasterMode = combit.Reporting.LlAutoMasterMode.AsVariables
        Try
            ListLabel_SE.LicensingInfo = List_Label_Lizenz
            ListLabel_SE.Design("0", combit.Reporting.LlProject.List, Vorlagedatei, False)

        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Counts the pages of an output file by loading it into PreviewControl_Zwischenspeicher and
    ''' reading PageCount.
    ''' </summary>
    Public Function Print_Seitenzahl(ByVal Ausgabedatei As String) As Integer
        Dim Ausgabe_Seitenzahl As Integer
        Try
            ' The control is moved off the visible area before the file is loaded, so that loading
            ' does not flash a preview on the form.
            PreviewControl_Zwischenspeicher.Top = -500
            PreviewControl_Zwischenspeicher.FileName = Ausgabedatei
            Ausgabe_Seitenzahl = PreviewControl_Zwischenspeicher.PageCount
            ' The control is hidden only when loading and counting succeed. After an exception it
            ' stays at Top -500 with its previous visibility.
            PreviewControl_Zwischenspeicher.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)

        End Try

        ' If an exception occurred, the message is shown and the default 0 is returned. Callers
        ' adding page counts for a table of contents will then count that file as having no pages.
        Return Ausgabe_Seitenzahl

    End Function

#End Region

End Class
