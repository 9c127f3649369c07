' Turns the user's print selection into stored settings and starts the printout from a timer tick.
' ListView_Checked_auswerten copies each list item's check state into the matching flag of
' VB_Version.Ausdruck, choosing the flag by the item's Tag. It then saves every one of those flags
' to the data file VB_Version.Datendatei under the section "Ausdruck". Timer3_Tick calls
' Ausdruck_starten once each time Timer3 is started.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO.File
Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"
    ''' <summary>
    ''' The flags live in the shared VB_Version.Ausdruck, so any code that reads them after this
    ''' call sees the current check states.
    ''' </summary>
    Private Sub ListView_Checked_auswerten()


        For Each elem As ListViewItem In ListView_Auswahl.Items
            ' An item whose Tag matches no case is skipped, and its flag keeps the value it had
            ' before. If two items share a Tag, the later item in the list decides the flag.
            Select Case elem.Tag
                Case "DB"
                    VB_Version.Ausdruck.Deckblatt = elem.Checked
                Case "V"
                    VB_Version.Ausdruck.Vorbemerkung = elem.Checked
                Case "PD"
                    VB_Version.Ausdruck.Projektdaten = elem.Checked
                Case "EG"
                    VB_Version.Ausdruck.Ergebnisse = elem.Checked
                Case "GR"
                    VB_Version.Ausdruck.Ergebnisgrafiken = elem.Checked
                Case "P5"
                    VB_Version.Ausdruck.Strom_P5 = elem.Checked
                Case "VW"
                    VB_Version.Ausdruck.Warmwasser = elem.Checked
                Case "VH"
                    VB_Version.Ausdruck.Heizung = elem.Checked
                Case "VL"
                    VB_Version.Ausdruck.Lueftung = elem.Checked
                Case "VK"
                    VB_Version.Ausdruck.Klima = elem.Checked
                Case "BD"
                    VB_Version.Ausdruck.Bauteile_Detail = elem.Checked
                Case "BÜ"
                    VB_Version.Ausdruck.Bauteile_Uebersicht = elem.Checked
                Case "MWS"
                    VB_Version.Ausdruck.Mindestwaermeschutz = elem.Checked
                Case "BTN"
                    VB_Version.Ausdruck.Bauteilnachweis = elem.Checked
                Case "NRB"
                    VB_Version.Ausdruck.Nutzungsrandbedingungen = elem.Checked
                Case "EEWG"
                    VB_Version.Ausdruck.EEWarmeG = elem.Checked
                Case "SW"
                    VB_Version.Ausdruck.Sommerlicher_Waermeschutz = elem.Checked
                Case "NO"
                    VB_Version.Ausdruck.Uebersicht_der_Normen = elem.Checked

            End Select

        Next
        ' The writes come after the loop, so the stored values are the ones just read. All
        ' eighteen keys are written on every call, even for flags that no list item set, and those
        ' keys then store their earlier value.
        Dim datendatei_ws As New Modul_INI(VB_Version.Datendatei)
        datendatei_ws.Write("Ausdruck", "Deckblatt", VB_Version.Ausdruck.Deckblatt)
        datendatei_ws.Write("Ausdruck", "Vorbemerkung", VB_Version.Ausdruck.Vorbemerkung)
        datendatei_ws.Write("Ausdruck", "Projektdaten", VB_Version.Ausdruck.Projektdaten)
        datendatei_ws.Write("Ausdruck", "Ergebnisse", VB_Version.Ausdruck.Ergebnisse)
        datendatei_ws.Write("Ausdruck", "Ergebnisgrafiken", VB_Version.Ausdruck.Ergebnisgrafiken)
        datendatei_ws.Write("Ausdruck", "Strom_P5", VB_Version.Ausdruck.Strom_P5)
        datendatei_ws.Write("Ausdruck", "Warmwasser", VB_Version.Ausdruck.Warmwasser)
        datendatei_ws.Write("Ausdruck", "Heizung", VB_Version.Ausdruck.Heizung)
        datendatei_ws.Write("Ausdruck", "Lueftung", VB_Version.Ausdruck.Lueftung)
        datendatei_ws.Write("Ausdruck", "Klima", VB_Version.Ausdruck.Klima)
        datendatei_ws.Write("Ausdruck", "Bauteile_Detail", VB_Version.Ausdruck.Bauteile_Detail)
        datendatei_ws.Write("Ausdruck", "Bauteile_Uebersicht", VB_Version.Ausdruck.Bauteile_Uebersicht)
        datendatei_ws.Write("Ausdruck", "Mindestwaermeschutz", VB_Version.Ausdruck.Mindestwaermeschutz)
        datendatei_ws.Write("Ausdruck", "Bauteilnachweis", VB_Version.Ausdruck.Bauteilnachweis)
        datendatei_ws.Write("Ausdruck", "Nutzungsrandbedingungen", VB_Version.Ausdruck.Nutzungsrandbedingungen)
        datendatei_ws.Write("Ausdruck", "EEWarmeG", VB_Version.Ausdruck.EEWarmeG)
        datendatei_ws.Write("Ausdruck", "Sommerlicher_Waermeschutz", VB_Version.Ausdruck.Sommerlicher_Waermeschutz)
        datendatei_ws.Write("Ausdruck", "Uebersicht_der_Normen", VB_Version.Ausdruck.Uebersicht_der_Normen)

    End Sub
#End Region


    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Stopping the timer first makes the tick one-shot; without it, Ausdruck_starten would run
        ' again on every interval until something else stopped Timer3.
        Timer3.Stop()
        Ausdruck_starten()

    End Sub
End Class
