' Drives List & Label output for this form: a page export, a table-of-contents print, a designer
' session for the table-of-contents template, and a page count read from a preview file. Each
' report method binds its own generic data object, treats master rows as variables and sets
' licensing before calling Print or Design. Errors are shown in an information box and not
' rethrown.
Imports combit.Reporting
Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Variable"
#End Region

#Region "Export"
    Private Sub Export_18599_WB(Vorlagedatei As String, Dateiname As String, Exports As String)

        Dim myData = GetGeneric_Druck_18599_WB()
        ListLabel.SetDataBinding(myData, String.Empty)
        ListLabel.AutoMasterMode = LlAutoMasterMode.AsVariables

        Try
            ListLabel.LicensingInfo = List_Label_Lizenz
            ' Limits the export formats offered in the export dialog to those listed in Exports.
            ListLabel.Core.LlSetOptionString(LlOptionString.ExportsAllowed, Exports)
            ListLabel.Print(0, LlProject.List, Vorlagedatei, False, LlPrintMode.Export, LlBoxType.StandardWait, Me.Handle, "Seitenexport", True, "")
        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region

#Region "Inhaltsverzeichnis"
    Private Sub Print_Inhaltsverzeichnis_18599_WB(Vorlagedatei As String, Ausgabedatei As String)

        Dim myData = GetGeneric_Druck_18599_WB_Inhaltsverzeichnis()
        ListLabel.SetDataBinding(myData, String.Empty)
        ListLabel.AutoMasterMode = LlAutoMasterMode.AsVariables

        Try
            ListLabel.LicensingInfo = List_Label_Lizenz
            ' ListLabel is shared by the methods here, so export options from an earlier run are
            ' cleared before the job filename is set.
            ListLabel.ExportOptions.Clear()

            ListLabel.Core.LlSetOptionString(LlOptionString.ExportJobFilename, Ausgabedatei)


            ListLabel.Print(LlProject.List, Vorlagedatei, False, LlPrintMode.Direct Or LlPrintMode.ShowFileMenu)

        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub Design_Inhaltsverzeichnis_18599_WB(Vorlagedatei As String)

        Dim myData = GetGeneric_Druck_18599_WB_Inhaltsverzeichnis()
        ListLabel.SetDataBinding(myData, String.Empty)
        ListLabel.AutoMasterMode = LlAutoMasterMode.AsVariables

        Try
            ListLabel.LicensingInfo = List_Label_Lizenz
            ListLabel.Design(CStr(OutputDestination.Printer), LlProject.List, Vorlagedatei, False)
        Catch ex As Exception
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
#End Region

    Public Function Print_Seitenzahl(Ausgabedatei As String) As Integer
        Dim Seitenzahl As Integer
        Try
            ' Moving the preview control off-screen keeps loading the file from showing it.
            PreviewControl_Zwischenspeicher.Top = -500

            PreviewControl_Zwischenspeicher.FileName = Ausgabedatei
            Seitenzahl = PreviewControl_Zwischenspeicher.PageCount                        'Anzahl Seitenzahlen

            PreviewControl_Zwischenspeicher.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
        ' If loading fails, Seitenzahl keeps its Integer default of 0, so the caller gets 0 pages.
        Print_Seitenzahl = Seitenzahl
    End Function

End Class
