' Wires up the input controls of the hot-water detail form. Entering the description box selects
' all its text. Leaving any of a long list of numeric boxes replaces an entry that is not a number
' with 0 and gives that box the focus again. Each detail check box has its own CheckedChanged
' handler, which enables its paired text box while ticked and disables it otherwise. For four
' generator-1 values the handler also hides a matching Wert_ control while the box is editable and
' shows it again when it is not. A button opens the Form_Anlage_4701_10_VDI_3805 window as a modal
' dialog, and the handlers share no state beyond the controls themselves.
Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

#Region "Textbox Allgemein"

    ''' <summary>
    ''' Only the Enter event of Text_Bezeichnung reaches this handler. It passes the box on to
    ''' Text_Markieren, so the whole text is selected and the first keystroke replaces it instead of
    ''' adding to it.
    ''' </summary>
    Private Sub Text_Enter(sender As System.Object, e As System.EventArgs) Handles Text_Bezeichnung.Enter
        Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' Selects the entire contents of whatever control is passed in. Because sender is typed
    ''' Object, Select and Text are resolved at run time (late binding), which needs Option Strict
    ''' Off. A sender without a Text property or a two-argument Select throws, and the empty Catch
    ''' swallows that, so entering the box never raises an error.
    ''' </summary>
    Private Sub Text_Markieren(sender As Object)
        Try
            With sender
                ' A start of 0 and a length equal to the text length marks everything: for "12,5"
                ' this is Select(0, 4), and for an empty box Select(0, 0) only places the caret.
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this one handler validates every manufacturer value, detail value and
    ''' solar-collector box in the list below. It checks only that the text reads as a number, not
    ''' its range or sign, so negative or very large values pass unchanged.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As System.Object, e As System.EventArgs) Handles Text_Erzeugung_Herstellerwerte_Aufwandszahl_2.LostFocus,
                                                                                              Text_Erzeugung_Herstellerwerte_Deckungsgrad_2.LostFocus,
                                                                                              Text_Erzeugung_Herstellerwerte_Hilfsenergie_2.LostFocus,
                                                                                              Text_Erzeugung_Herstellerwerte_Aufwandszahl_3.LostFocus,
                                                                                              Text_Erzeugung_Herstellerwerte_Deckungsgrad_3.LostFocus,
                                                                                              Text_Erzeugung_Herstellerwerte_Hilfsenergie_3.LostFocus,
                                                                                              Text_Erzeugung_Detail_3_Zusatzheizung.LostFocus,
                                                                                              Text_Erzeugung_Herstellerwerte_Aufwandszahl_1.LostFocus,
                                                                                              Text_Erzeugung_Herstellerwerte_Deckungsgrad_1.LostFocus,
                                                                                              Text_Erzeugung_Herstellerwerte_Hilfsenergie_1.LostFocus,
                                                                                              Text_Verteilung_Herstellerwerte_Verlust.LostFocus,
                                                                                              Text_Verteilung_Herstellerwerte_Gutschrift.LostFocus,
                                                                                              Text_Verteilung_Herstellerwerte_Hilfsenergie.LostFocus,
                                                                                              Text_Speicherung_Herstellerwerte_Hilfsenergie.LostFocus,
                                                                                              Text_Speicherung_Herstellerwerte_Verlust.LostFocus,
                                                                                              Text_Speicherung_Herstellerwerte_Gutschrift.LostFocus,
                                                                                              Text_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.LostFocus,
                                                                                              Text_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.LostFocus,
                                                                                              Text_Detailwert_Erzeuger_1_Kesselwirkungsgrad.LostFocus,
                                                                                              Text_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Laufzeit.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Leistungsaufnahme.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Strangleitung_Laenge.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Horizontal_Laenge.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Stichleitung_Laenge.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.LostFocus,
                                                                                              Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.LostFocus,
                                                                                              Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.LostFocus,
                                                                                              Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.LostFocus,
                                                                                              Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.LostFocus,
                                                                                              Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.LostFocus,
                                                                                              Text_Erzeugung_Detail_2_Kollektorflaeche.LostFocus,
                                                                                              Text_Erzeugung_Detail_2_Rohrlaenge.LostFocus,
                                                                                              Text_Erzeugung_Detail_2_Konversionsfaktor.LostFocus,
                                                                                              Text_Erzeugung_Detail_2_Koeffizient_k1.LostFocus,
                                                                                              Text_Erzeugung_Detail_2_Koeffizient_k2.LostFocus,
                                                                                              Text_Erzeugung_Detail_2_Waermekapazitaet.LostFocus,
                                                                                              Text_Erzeugung_Detail_2_Einstrahlk_IAM_50.LostFocus
        ' IsNumeric runs late-bound on sender.Text and follows the current culture. With a German
        ' culture "12,5" counts as numeric and stays as typed, while "abc", "12 m" or an empty box
        ' fail.
        If Not IsNumeric(sender.Text) Then
            ' The Integer 0 is converted to the string "0" on assignment, so a rejected entry such
            ' as "abc" becomes "0" and any later numeric read of this box finds a number.
            sender.text = 0
            ' Giving the corrected box the focus again lets the user see and overwrite the 0
            ' straight away. A valid entry skips this block, and the focus goes wherever the user
            ' moved it.
            sender.select()
        End If
    End Sub

    ''' <summary>
    ''' The Using block disposes the dialog as soon as ShowDialog returns, whatever the button
    ''' pressed. The dialog result is not read, so this handler copies nothing from the dialog back
    ''' into this form.
    ''' </summary>
    Private Sub Button_VDI_Click(sender As Object, e As EventArgs) Handles Button_VDI.Click
        Using Form_VDI As New Form_Anlage_4701_10_VDI_3805(2)
            Form_VDI.ShowDialog()
        End Using
    End Sub
#End Region


#Region "Detaileingabe"


    ''' <summary>
    ''' Storage solar-part volume: the text box takes input only while its check box is ticked.
    ''' Unticking disables the box but leaves its text in place, so a value typed earlier is still
    ''' there when it is ticked again.
    ''' </summary>
    Private Sub Check_Detailwert_Speicherung_Speicherinhalt_Solarteil_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.CheckedChanged
        ' A Select Case on a Boolean with a True arm and a False arm covers both states, so after
        ' this runs Enabled always equals Checked, the same as in every handler of this kind
        ' below.
        Select Case Check_Detailwert_Speicherung_Speicherinhalt_Solarteil.Checked
            Case True
                Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Enabled = True
            Case False
                Text_Detailwert_Speicherung_Speicherinhalt_Solarteil.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Pump rated power input of the storage. CheckedChanged fires only when the state actually
    ''' changes, so setting Checked to the value it already holds does not run this handler and does
    ''' not touch the box.
    ''' </summary>
    Private Sub Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.CheckedChanged
        Select Case Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked
            Case True
                Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Enabled = True
            Case False
                Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Main-part storage volume: ticked means the user's own value is editable, and unticked greys
    ''' the box out without clearing it.
    ''' </summary>
    Private Sub Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.CheckedChanged
        Select Case Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Checked
            Case True
                Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Enabled = True
            Case False
                Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Storage standby heat loss: the box is editable only while the check box is ticked.
    ''' </summary>
    Private Sub Check_Detailwert_Speicherung_Bereitschaftswaermeverlust_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.CheckedChanged
        Select Case Check_Detailwert_Speicherung_Bereitschaftswaermeverlust.Checked
            Case True
                Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Enabled = True
            Case False
                Text_Detailwert_Speicherung_Bereitschaftswaermeverlust.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' For this generator-1 value, the editable box and its Wert_ control swap places. Ticking
    ''' enables the box and hides Wert_Detailwert_Erzeuger_1_Kesselleistungsaufnahme, and unticking
    ''' disables the box and shows that control again. At any time only one of the two is active.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_1_Kesselleistungsaufnahme_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.CheckedChanged
        Select Case Check_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Checked
            Case True
                Text_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Enabled = True
                Wert_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Visible = False
            Case False
                Text_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Enabled = False
                Wert_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Same swap as the handler above, for the generator-1 standby heat loss: the box is enabled
    ''' and the Wert_ control hidden while ticked, and the reverse while unticked.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.CheckedChanged
        Select Case Check_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Checked
            Case True
                Text_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Enabled = True
                Wert_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Visible = False
            Case False
                Text_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Enabled = False
                Wert_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Same swap pattern for the generator-1 boiler efficiency. If a new Wert_ pair is added, both
    ''' properties must be set in both arms, or the box and the Wert_ control can end up active
    ''' together.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_1_Kesselwirkungsgrad_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Erzeuger_1_Kesselwirkungsgrad.CheckedChanged
        Select Case Check_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Checked
            Case True
                Text_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Enabled = True
                Wert_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Visible = False
            Case False
                Text_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Enabled = False
                Wert_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Same swap pattern for the generator-1 rated heat output: ticked enables the text box and
    ''' hides its Wert_ control, and unticked disables the box and shows the control.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_1_Kesselnennwaermeleistung_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.CheckedChanged
        Select Case Check_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Checked
            Case True
                Text_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Enabled = True
                Wert_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Visible = False
            Case False
                Text_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Enabled = False
                Wert_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Generator-1 efficiency has no Wert_ companion, so only the box's Enabled state follows the
    ''' check box.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.CheckedChanged
        Select Case Check_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.Checked
            Case True
                Text_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.Enabled = True
            Case False
                Text_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Wired to Check_Detailwert_Erzeuger_Jahresarbeitszahl_1, whose name differs from the
    ''' handler's. The Handles clause, not the method name, decides which control triggers it, so a
    ''' renamed control must be changed there too.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_1_Jahresarbeitszahl_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.CheckedChanged
        Select Case Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked
            Case True
                Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Enabled = True
            Case False
                Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Enabled = False
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Generator-1 coefficient of performance: the box is editable only while ticked, and its text
    ''' is kept when unticked.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_1_Leistungszahl_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Erzeuger_1_Leistungszahl.CheckedChanged
        Select Case Check_Detailwert_Erzeuger_1_Leistungszahl.Checked
            Case True
                Text_Detailwert_Erzeuger_1_Leistungszahl.Enabled = True
            Case False
                Text_Detailwert_Erzeuger_1_Leistungszahl.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Generator-1 reference water temperature: Enabled follows Checked, the same two-arm toggle as
    ''' the storage values.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_1_Bezugswassertemperatur_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Erzeuger_1_Bezugswassertemperatur.CheckedChanged
        Select Case Check_Detailwert_Erzeuger_1_Bezugswassertemperatur.Checked
            Case True
                Text_Detailwert_Erzeuger_1_Bezugswassertemperatur.Enabled = True
            Case False
                Text_Detailwert_Erzeuger_1_Bezugswassertemperatur.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Branch-pipe heat loss factor. Unlike the branch-pipe length and heat transfer coefficient
    ''' boxes, which are validated on leaving but have no handler in this class, this box is toggled
    ''' by its own check box.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Checked
            Case True
                Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Enabled = True
            Case False
                Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Branch-pipe mean ambient temperature: the box is enabled while ticked and disabled while
    ''' unticked.
    ''' </summary>
    Private Sub Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.CheckedChanged
        Select Case Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Checked
            Case True
                Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Enabled = True
            Case False
                Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Collector area of the solar generator: ticked enables the box, which is checked for a
    ''' numeric value on leaving like every box in the LostFocus list.
    ''' </summary>
    Private Sub Check_Erzeugung_Detail_2_Kollektorflaeche_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Erzeugung_Detail_2_Kollektorflaeche.CheckedChanged
        Select Case Check_Erzeugung_Detail_2_Kollektorflaeche.Checked
            Case True
                Text_Erzeugung_Detail_2_Kollektorflaeche.Enabled = True
            Case False
                Text_Erzeugung_Detail_2_Kollektorflaeche.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Solar conversion factor: Enabled follows Checked, and a disabled box keeps whatever value it
    ''' last held.
    ''' </summary>
    Private Sub Check_Erzeugung_Detail_2_Konversionsfaktor_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Erzeugung_Detail_2_Konversionsfaktor.CheckedChanged
        Select Case Check_Erzeugung_Detail_2_Konversionsfaktor.Checked
            Case True
                Text_Erzeugung_Detail_2_Konversionsfaktor.Enabled = True
            Case False
                Text_Erzeugung_Detail_2_Konversionsfaktor.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Solar pipe length: the same enable toggle, with the numeric check applied whenever the
    ''' enabled box loses focus.
    ''' </summary>
    Private Sub Check_Erzeugung_Detail_2_Rohrlaenge_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Erzeugung_Detail_2_Rohrlaenge.CheckedChanged
        Select Case Check_Erzeugung_Detail_2_Rohrlaenge.Checked
            Case True
                Text_Erzeugung_Detail_2_Rohrlaenge.Enabled = True
            Case False
                Text_Erzeugung_Detail_2_Rohrlaenge.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Collector coefficient k1: the box is editable only while its check box is ticked.
    ''' </summary>
    Private Sub Check_Erzeugung_Detail_2_Koeffizient_k1_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Erzeugung_Detail_2_Koeffizient_k1.CheckedChanged
        Select Case Check_Erzeugung_Detail_2_Koeffizient_k1.Checked
            Case True
                Text_Erzeugung_Detail_2_Koeffizient_k1.Enabled = True
            Case False
                Text_Erzeugung_Detail_2_Koeffizient_k1.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Collector coefficient k2: the same toggle as k1, with a separate check box so each
    ''' coefficient can be entered on its own.
    ''' </summary>
    Private Sub Check_Erzeugung_Detail_2_Koeffizient_k2_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Erzeugung_Detail_2_Koeffizient_k2.CheckedChanged
        Select Case Check_Erzeugung_Detail_2_Koeffizient_k2.Checked
            Case True
                Text_Erzeugung_Detail_2_Koeffizient_k2.Enabled = True
            Case False
                Text_Erzeugung_Detail_2_Koeffizient_k2.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Collector heat capacity: ticked enables the box, and unticked disables it without resetting
    ''' the text.
    ''' </summary>
    Private Sub Check_Erzeugung_Detail_2_Waermekapazitaet_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Erzeugung_Detail_2_Waermekapazitaet.CheckedChanged
        Select Case Check_Erzeugung_Detail_2_Waermekapazitaet.Checked
            Case True
                Text_Erzeugung_Detail_2_Waermekapazitaet.Enabled = True
            Case False
                Text_Erzeugung_Detail_2_Waermekapazitaet.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Incidence angle modifier at 50 degrees: the last toggle of the solar group. Enabled ends
    ''' equal to Checked, and the value stays in the box while it is disabled.
    ''' </summary>
    Private Sub Check_Erzeugung_Detail_2_Einstrahlk_IAM_50_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Erzeugung_Detail_2_Einstrahlk_IAM_50.CheckedChanged
        Select Case Check_Erzeugung_Detail_2_Einstrahlk_IAM_50.Checked
            Case True
                Text_Erzeugung_Detail_2_Einstrahlk_IAM_50.Enabled = True
            Case False
                Text_Erzeugung_Detail_2_Einstrahlk_IAM_50.Enabled = False
        End Select
    End Sub
End Class
