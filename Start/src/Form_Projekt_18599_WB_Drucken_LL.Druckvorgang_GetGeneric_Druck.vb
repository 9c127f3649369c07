Imports System.Drawing.Printing
Imports combit.Reporting

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Undoes the busy state that Timer1_Tick and Button_Aktualisieren_Click switch on (the panel,
    ''' its status text and the spinner), then offers to save the preview as PDF.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        ' Stopping first keeps the cleanup and the PDF question from repeating on later ticks.
        Timer2.Stop()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Text_Druckvorgang.Text = ""
        Panel_Druckvorgang.Visible = False
        Circular_Druckvorgang.IsRunning = False

        Dim Speichern As Single


        Speichern = MsgBox(MySprache(My.Settings.Meldung_PDF_erstellen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        ' MsgBox returns 7 (MsgBoxResult.No) when the user declines. Any other answer, here only
        ' Yes, saves the preview as PDF.
        If Speichern = vbNo Then
        Else

            ' SaveAs writes whatever document PreviewControl is showing at this moment.
            PreviewControl.SaveAs("PDF")
        End If

    End Sub
    ''' <summary>
    ''' Supplies the data for Export_18599_WB. Because AutoMasterMode is set to AsVariables there,
    ''' the single object in this list reaches the template as variables, not as table rows. If
    ''' anything inside the Try throws, the message is shown and the function ends without Return,
    ''' so the caller receives Nothing.
    ''' </summary>
    Private Function GetGeneric_Druck_18599_WB() As List(Of Class_Druck_18599_WB)

        Try

            Dim liste2 As New List(Of Class_Druck_18599_WB)

            ' Druck_18599_WB must already hold index 0. The returned list always holds exactly
            ' this one object.
            Druck_18599_WB(0) = New Class_Druck_18599_WB("")

            liste2.AddRange(New Class_Druck_18599_WB() {Druck_18599_WB(0)})

            ' These registrations run only after index 0 has been filled. An exception in any one
            ' of them skips every call after it.
            Liste_Teil2_anmelden()
            Liste_Teil2_Referenzgebaeude_anmelden()
            Liste_Warmwasser_anmelden()
            Liste_Heizung_anmelden()
            Liste_Lueftung_anmelden()
            Liste_Klima_anmelden()
            Liste_Wand_anmelden()
            Liste_Sohle_anmelden()
            Liste_Decke_anmelden()
            Liste_Dach_anmelden()
            Liste_Keller_anmelden()
            Liste_Abseite_anmelden()
            Liste_Raum_anmelden()
            Liste_Fenster_anmelden()
            Liste_Dachfenster_anmelden()
            Liste_Bauteilaufbauten_anmelden()
            Liste_Nutzungsrandbedingungen_anmelden()
            Liste_SommerlicherWaermeschutz_anmelden()
            Liste_Normen_anmelden()


            Return liste2

        Catch ex As System.Exception
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Function

    Private Function GetGeneric_Druck_18599_WB_Inhaltsverzeichnis() As List(Of Class_Druck_18599_WB_Inhaltsverzeichnis)
        Dim i As Integer
        Dim liste2 As New List(Of Class_Druck_18599_WB_Inhaltsverzeichnis)
        'Zeilenweises Einfügen der Daten
        For i = 0 To Anzahl_Druckvorlagen
            ' Zeile1 is a new array of i + 1 elements on every pass, and only element i is used.
            Dim Zeile1(i) As Class_Druck_18599_WB_Inhaltsverzeichnis
            ' Rows run from 0 to Anzahl_Druckvorlagen inclusive, so a count of 3 gives four rows.
            ' CInt throws on an empty or non-numeric page number, and an index above 100 is
            ' outside the arrays. There is no Try here, so either exception reaches the caller.
            Zeile1(i) = New Class_Druck_18599_WB_Inhaltsverzeichnis(Datei_Bezeichnung(i), CInt(Datei_Seitennummer(i)))
            liste2.AddRange(New Class_Druck_18599_WB_Inhaltsverzeichnis() {Zeile1(i)})
        Next i
        Return liste2

    End Function


End Class
