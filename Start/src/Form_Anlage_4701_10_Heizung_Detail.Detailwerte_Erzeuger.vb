' Each checkbox on the heating detail form switches whether the user may type their own detail
' value into the matching text box. Every CheckedChanged handler reads the checkbox state and then
' enables or disables the paired Text_ control, and where a Wert_ control exists it shows or hides
' that control as the opposite of the text box. The handlers share no state and need no call
' order, because each one depends only on its own checkbox. A separate Enter handler selects all
' the text in the designation box when it gets focus.
Option Explicit On
Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Storage pump input has no Wert_ counterpart, so the checkbox only decides whether its text
    ''' box is editable.
    ''' </summary>
    Private Sub Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.CheckedChanged

        ' Checked is a Boolean, so the two Case branches below cover every value and exactly one
        ' of them runs on each change.
        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Checked

            Case Is = False
                Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Enabled = False

            Case Is = WertJa
                Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Generator 1 nominal heat output. Checking the box makes the text box editable and hides
    ''' Wert_, and unchecking disables the text box and shows Wert_ again. Only one of the two is
    ''' active at a time. For example, Checked = True gives Enabled = True and Visible = False.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Nennwaermeleistung_1_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Nennwaermeleistung_1.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Nennwaermeleistung_1.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Nennwaermeleistung_1.Enabled = False
                Wert_Detailwert_Erzeuger_Nennwaermeleistung_1.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Nennwaermeleistung_1.Enabled = True
                Wert_Detailwert_Erzeuger_Nennwaermeleistung_1.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Part-load efficiency for generator 1 uses the same pairing: the user's entry is editable
    ''' while Wert_ is hidden, and the reverse when unchecked.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Enabled = False
                Wert_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Enabled = True
                Wert_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Standby heat loss for generator 1 follows the same toggle, so Wert_ is visible exactly when
    ''' the text box is disabled.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Enabled = False
                Wert_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Enabled = True
                Wert_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Flow temperature for generator 1 has no Wert_ control, so only the text box's Enabled state
    ''' follows the checkbox.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Vorlauftemperatur_1_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Vorlauftemperatur_1.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Vorlauftemperatur_1.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Vorlauftemperatur_1.Enabled = False

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Vorlauftemperatur_1.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Return temperature for generator 1 toggles only Enabled. Visible is set to True in both
    ''' branches, so the text box stays on screen and is greyed out when unchecked.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Ruecklauftemperatur_1_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Ruecklauftemperatur_1.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Ruecklauftemperatur_1.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Ruecklauftemperatur_1.Enabled = False
                Text_Detailwert_Erzeuger_Ruecklauftemperatur_1.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Ruecklauftemperatur_1.Enabled = True
                Text_Detailwert_Erzeuger_Ruecklauftemperatur_1.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Annual performance factor for generator 1 follows the same pairing as the other _1 values.
    ''' Checking the box hides Wert_ so the typed value is the only one shown.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Jahresarbeitszahl_1_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Jahresarbeitszahl_1.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Enabled = False
                Wert_Detailwert_Erzeuger_Jahresarbeitszahl_1.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Jahresarbeitszahl_1.Enabled = True
                Wert_Detailwert_Erzeuger_Jahresarbeitszahl_1.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Generator 2 handlers repeat the generator 1 logic against the _2 controls. A change to one
    ''' generator's pattern has to be made in both sets to keep them consistent.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Nennwaermeleistung_2_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Nennwaermeleistung_2.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Nennwaermeleistung_2.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Nennwaermeleistung_2.Enabled = False
                Wert_Detailwert_Erzeuger_Nennwaermeleistung_2.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Nennwaermeleistung_2.Enabled = True
                Wert_Detailwert_Erzeuger_Nennwaermeleistung_2.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Part-load efficiency for generator 2, with the same Enabled/Visible inversion as its _1
    ''' counterpart.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Enabled = False
                Wert_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Enabled = True
                Wert_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Standby heat loss for generator 2. Checked makes the text box editable and hides Wert_.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Enabled = False
                Wert_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Enabled = True
                Wert_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Annual performance factor for generator 2. Unchecking restores Wert_ and locks the text box.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_Jahresarbeitszahl_2_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_Jahresarbeitszahl_2.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_Jahresarbeitszahl_2.Enabled = False
                Wert_Detailwert_Erzeuger_Jahresarbeitszahl_2.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_Jahresarbeitszahl_2.Enabled = True
                Wert_Detailwert_Erzeuger_Jahresarbeitszahl_2.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Heat pump power input for generator 1. The checkbox chooses between the editable text box
    ''' and the Wert_ display, as in the other paired handlers.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Enabled = False
                Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Enabled = True
                Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Heat pump power input for generator 2, the _2 mirror of the handler above.
    ''' </summary>
    Private Sub Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.CheckedChanged

        Const WertJa As Boolean = True

        Select Case Check_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Checked

            Case Is = False
                Text_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Enabled = False
                Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Visible = True

            Case Is = WertJa
                Text_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Enabled = True
                Wert_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Visible = False

        End Select


    End Sub

    ''' <summary>
    ''' Only Text_Bezeichnung is wired to this Enter handler. Another text box gets select-on-enter
    ''' only if it is added to the Handles clause.
    ''' </summary>
    Private Sub Text_Enter(sender As Object, e As EventArgs) Handles Text_Bezeichnung.Enter

        Text_Markieren(sender)

    End Sub

    ''' <summary>
    ''' sender is typed as Object and its members are resolved at run time. This relies on late
    ''' binding, which works because Option Strict is not switched on in this file.
    ''' </summary>
    Private Sub Text_Markieren(sender As Object)

        Try

            ' Selecting from position 0 for the full text length highlights all the text, so the
            ' user's first keystroke replaces the old value. If the sender lacks Select or Text,
            ' the exception is caught and ignored and the control is left unchanged.
            sender.Select(0, sender.Text.Length)

        Catch ex As Exception

        End Try

    End Sub

End Class
