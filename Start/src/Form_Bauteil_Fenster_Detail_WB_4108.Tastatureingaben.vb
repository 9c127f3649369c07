' Lets the user move through the window-detail input fields with Enter, advancing focus in tab
' order, and offers a helper that marks a field's whole text.
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinDock

Partial Public Class Form_Bauteil_Fenster_Detail_WB_4108
    Inherits System.Windows.Forms.Form

#Region "Tastatureingaben"

    'Markieren
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            ' Late-bound call that works for any control exposing Select(start, length) and Text;
            ' for any other sender the exception is swallowed and nothing happens.
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub


    Private Sub Return_springen(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles _
        Text_Bezeichnung.KeyPress,
        Text_Neigung.KeyPress,
        Text_Breite.KeyPress,
        Text_Hoehe.KeyPress,
        Text_Anzahl.KeyPress,
        Text_Rahmendicke.KeyPress,
        Text_UWert_Rahmen.KeyPress,
        Text_UWert_Verglasung.KeyPress,
        Text_UWert_Abstandshalter.KeyPress,
        Text_GWert.KeyPress,
        Auswahl_Abstandshalter.KeyPress,
        Auswahl_Rahmen.KeyPress,
        Auswahl_Verglasung.KeyPress,
        Auswahl_Himmelsrichtung.KeyPress,
        Auswahl_Nutzungsart.KeyPress,
        Check_Verschattung_Standard.KeyPress,
        Auswahl_Sonnenschutz_Art.KeyPress,
        Auswahl_Seitenwinkel.KeyPress,
        Auswahl_Horizontwinkel.KeyPress,
        Auswahl_Ueberhangwinkel.KeyPress,
        UltraTabControl1.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13 '= Enter gedrückt
                ' Moves forward to the next tab-stop control, searching nested containers and
                ' wrapping from the last control back to the first.
                SelectNextControl(sender, True, True, True, True)
        End Select

    End Sub

#End Region

End Class
