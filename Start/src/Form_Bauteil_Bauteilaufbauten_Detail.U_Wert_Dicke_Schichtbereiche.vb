' Computes and shows the U-value of a building-component layup built from up to four layer regions
' of 15 layers each, and provides the editing helpers around it. Dicke_Ueberpruefen is the gate:
' it derives region 1's share as the remainder of 100, compares the summed thickness of each
' region with region 1, and only on success calls U_Wert_Aktualisieren and enables Button_OK. All
' methods read and write the shared Bauteilaufbau object. The copy menu overwrites the selected
' tab's region with another region's layers and then calls Alles_Aktualisieren. The klima handler
' fills the climate fields from one of two data sets chosen by DIN_Norm_4108_3.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabbedMdi

Partial Public Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a fresh DLL_6946.Class_UWert from the layup: surface resistances, the shares of
    ''' regions 2 to 4 (region 1's share is not passed), and thickness and lambda of all 4 × 15
    ''' layers. It then runs UWert_Berechnen, adds UWert_Zuschlag, and writes the result back to
    ''' Bauteilaufbau.UWert and to both displays.
    ''' </summary>
    Private Sub U_Wert_Aktualisieren()

        Dim UWert_Variable As New DLL_6946.Class_UWert
        ' Single counters used as two-dimensional indices; they only take the whole values 1–4 and
        ' 1–15, which convert to integer indices without loss.
        Dim x, y As Single

        Text_UWert.Enabled = False
        UWert_Variable.Clear()

        With Bauteilaufbau

            UWert_Variable.VB_Class_RSI = .RSIWert
            UWert_Variable.VB_Class_RSE = .RSEWert

            UWert_Variable.VB_Class_Anteil(2) = .Prozent(2)
            UWert_Variable.VB_Class_Anteil(3) = .Prozent(3)
            UWert_Variable.VB_Class_Anteil(4) = .Prozent(4)

            ' Every one of the 60 layer slots is copied, so the calculator always receives the
            ' full grid, not just the layers in use.
            For x = 1 To 4
                For y = 1 To 15

                    UWert_Variable.VB_Class_BT_Dicke(x, y) = .Schichtaufbau(x, y).Dicke
                    UWert_Variable.VB_Class_BT_Lambda(x, y) = .Schichtaufbau(x, y).Lambda

                Next y
            Next x

            UWert_Variable.UWert_Berechnen()
            ' The surcharge is added after the library result, and a negative total is clamped to
            ' 0. Example: result 0.245 and surcharge 0.010 give 0.255; result 0.245 and surcharge
            ' −0.3 give −0.055, which is stored and shown as 0.000.
            .UWert = UWert_Variable.VB_UWert + .UWert_Zuschlag
            If .UWert < 0 Then .UWert = 0
            Text_UWert.Text = FormatNumber(.UWert, 3)
            ' The same three-decimal value appears in the text box and in the localized status
            ' label.
            Label_Meldung_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(.UWert, 3) & " [W/(m²K)]"
        End With

    End Sub

    ''' <summary>
    ''' Validates the layup before any U-value is accepted. Button_OK ends up enabled only when the
    ''' shares are valid and every region with a non-zero share has the same rounded total thickness
    ''' as region 1. An empty layup with a non-zero surcharge is also accepted. Every failing path
    ''' shows 0.000 as the U-value.
    ''' </summary>
    Private Sub Dicke_Ueberpruefen()

        Try

            Dim Dicke_1, Dicke_2, Dicke_3, Dicke_4, x As Single

            With Bauteilaufbau

                ' Region 1 always takes the remainder of 100. Example: shares 30, 20 and 0 for
                ' regions 2–4 give Prozent(1) = 50, and the text box is updated before any check.
                .Prozent(1) = 100 - .Prozent(2) - .Prozent(3) - .Prozent(4)
                TextBox_Prozent_1.Text = .Prozent(1)

                ' A negative remainder disables Button_OK and exits.
                If .Prozent(1) < 0 Then
                    Button_OK.Enabled = False
                    Label_Meldung.Text = MySprache(My.Settings.Meldung_Prozent_Schichtbereiche)
                    Label_Meldung_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(0, 3) & " [W/(m²K)]"
                    Exit Sub
                End If

                Dicke_1 = 0
                Dicke_2 = 0
                Dicke_3 = 0
                Dicke_4 = 0

                ' Totals the Dicke of all 15 layer slots of each region.
                For x = 1 To 15
                    Dicke_1 = Dicke_1 + .Schichtaufbau(1, x).Dicke
                    Dicke_2 = Dicke_2 + .Schichtaufbau(2, x).Dicke
                    Dicke_3 = Dicke_3 + .Schichtaufbau(3, x).Dicke
                    Dicke_4 = Dicke_4 + .Schichtaufbau(4, x).Dicke
                Next

                ' Scaling by 10000 and rounding with CInt lets the float sums be compared for
                ' exact equality at a resolution of 1/10000 of the thickness unit. Example: sums
                ' of 0.30001 and 0.29999 both become 3000 and count as equal, while 0.3 and 0.3002
                ' become 3000 and 3002 and count as different. CInt rounds halves to even.
                Dicke_1 = CInt(Dicke_1 * 10000)
                Dicke_2 = CInt(Dicke_2 * 10000)
                Dicke_3 = CInt(Dicke_3 * 10000)
                Dicke_4 = CInt(Dicke_4 * 10000)

                Label_Meldung.Text = ""

                ' OK starts disabled here; only the success branches below switch it back on, so
                ' any mismatch leaves it off.
                Button_OK.Enabled = False

                ' With no layers in any region, the U-value is still computed and accepted when a
                ' surcharge is set. Otherwise only the message and the 0.000 label remain.
                If Dicke_1 + Dicke_2 + Dicke_3 + Dicke_4 = 0 Then
                    Label_Meldung.Text = MySprache(My.Settings.Meldung_Keine_Schichtbereiche)  'Die Schichtbereiche enthalten keine Schichten!"
                    Label_Meldung_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(0, 3) & " [W/(m²K)]"

                    If .UWert_Zuschlag <> 0 Then
                        U_Wert_Aktualisieren()
                        Button_OK.Enabled = True
                    End If

                ElseIf Dicke_1 = Dicke_2 Or .Prozent(2) = 0 Then
                    If Dicke_1 = Dicke_3 Or .Prozent(3) = 0 Then
                        ' This is reached only when regions 2 and 3 have both passed, so a U-value
                        ' is calculated only if all three comparisons succeed.
                        If Dicke_1 = Dicke_4 Or .Prozent(4) = 0 Then
                            U_Wert_Aktualisieren()
                            Button_OK.Enabled = True
                        Else
                            Label_Meldung.Text = MySprache(My.Settings.Meldung_Schichtbereiche_Dicke) 'Die Dicken der Schichtbereiche sind ungleich!
                            Label_Meldung_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(0, 3) & " [W/(m²K)]"
                        End If
                    Else
                        Label_Meldung.Text = MySprache(My.Settings.Meldung_Schichtbereiche_Dicke)  'Die Dicken der Schichtbereiche sind ungleich!"
                        Label_Meldung_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(0, 3) & " [W/(m²K)]"
                    End If
                Else
                    ' All three mismatch branches show the same message, so it does not say which
                    ' region differs.
                    Label_Meldung.Text = MySprache(My.Settings.Meldung_Schichtbereiche_Dicke)  'Die Dicken der Schichtbereiche sind ungleich!"
                    Label_Meldung_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(0, 3) & " [W/(m²K)]"
                End If

            End With

        Catch ex As Exception
            ' Any exception is shown in a message box, and the button and labels keep whatever
            ' state was set before the failure.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Enter (character code 13) moves focus to the next tab-stop control, descending into nested
    ''' containers and wrapping at the end. e.Handled is not set, and all other keys pass through
    ''' unchanged.
    ''' </summary>
    Private Sub Return_springen(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Text_Bezeichnung.KeyPress, TextBox_Schichtauswahl_Schraffur.KeyPress, TextBox_Schichtauswahl_MueMax.KeyPress, TextBox_Schichtauswahl_MueMin.KeyPress, TextBox_Schichtauswahl_C.KeyPress, TextBox_Schichtauswahl_Dicke.KeyPress, TextBox_Schichtauswahl_Bezeichnung.KeyPress, TextBox_Schichtauswahl_Dichte.KeyPress, TextBox_Schichtauswahl_Lambda.KeyPress, TextBox_Luftschichtauswahl_Dicke.KeyPress, TextBox_Luftschichtauswahl_Bezeichnung.KeyPress, TextBox_Schicht_Bezeichnung.KeyPress, Combo_Schicht_Schraffur.KeyPress, TextBox_Schicht_MueMax.KeyPress, TextBox_Schicht_MueMin.KeyPress, TextBox_Schicht_Dicke.KeyPress, TextBox_Schicht_C.KeyPress, TextBox_Schicht_Lambda.KeyPress, TextBox_Schicht_Dichte.KeyPress

        Select Case Asc(e.KeyChar)
            Case Is = 13
                SelectNextControl(sender, True, True, True, True)
        End Select

    End Sub

    ''' <summary>
    ''' Overwrites all 15 layers of the region on the selected tab with the eight properties of
    ''' region 1's layers. Tab index 0–3 maps to region 1–4 through the +1.
    ''' </summary>
    Private Sub Kopie_Schicht_1_Click(sender As Object, e As System.EventArgs) Handles Kopie_Schicht_1.Click

        Dim rowx As Single

        Dim Schichtbereich As Single = TabSchichtbereiche.SelectedTab.Index + 1
        Dim Schicht = Bauteilaufbau.Schichtaufbau

        For rowx = 1 To 15

            Schicht(Schichtbereich, rowx).Material = Schicht(1, rowx).Material
            Schicht(Schichtbereich, rowx).Dichte = Schicht(1, rowx).Dichte
            Schicht(Schichtbereich, rowx).Lambda = Schicht(1, rowx).Lambda
            Schicht(Schichtbereich, rowx).CWirk = Schicht(1, rowx).CWirk
            Schicht(Schichtbereich, rowx).Dicke = Schicht(1, rowx).Dicke
            Schicht(Schichtbereich, rowx).Muster = Schicht(1, rowx).Muster
            Schicht(Schichtbereich, rowx).MueMin = Schicht(1, rowx).MueMin
            Schicht(Schichtbereich, rowx).MueMax = Schicht(1, rowx).MueMax

        Next rowx

        ' Called only after all 15 rows have been written, so it sees the finished copy.
        Alles_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Same copy as the region 1 handler, with region 2 as the source.
    ''' </summary>
    Private Sub Kopie_Schicht_2_Click(sender As Object, e As System.EventArgs) Handles Kopie_Schicht_2.Click


        Dim rowx As Single

        Dim Schichtbereich As Single = TabSchichtbereiche.SelectedTab.Index + 1
        Dim Schicht = Bauteilaufbau.Schichtaufbau

        For rowx = 1 To 15

            Schicht(Schichtbereich, rowx).Material = Schicht(2, rowx).Material
            Schicht(Schichtbereich, rowx).Dichte = Schicht(2, rowx).Dichte
            Schicht(Schichtbereich, rowx).Lambda = Schicht(2, rowx).Lambda
            Schicht(Schichtbereich, rowx).CWirk = Schicht(2, rowx).CWirk
            Schicht(Schichtbereich, rowx).Dicke = Schicht(2, rowx).Dicke
            Schicht(Schichtbereich, rowx).Muster = Schicht(2, rowx).Muster
            Schicht(Schichtbereich, rowx).MueMin = Schicht(2, rowx).MueMin
            Schicht(Schichtbereich, rowx).MueMax = Schicht(2, rowx).MueMax

        Next rowx

        Alles_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Same copy as the region 1 handler, with region 3 as the source.
    ''' </summary>
    Private Sub Kopie_Schicht_3_Click(sender As Object, e As System.EventArgs) Handles Kopie_Schicht_3.Click


        Dim rowx As Single

        Dim Schichtbereich As Single = TabSchichtbereiche.SelectedTab.Index + 1
        Dim Schicht = Bauteilaufbau.Schichtaufbau

        For rowx = 1 To 15

            Schicht(Schichtbereich, rowx).Material = Schicht(3, rowx).Material
            Schicht(Schichtbereich, rowx).Dichte = Schicht(3, rowx).Dichte
            Schicht(Schichtbereich, rowx).Lambda = Schicht(3, rowx).Lambda
            Schicht(Schichtbereich, rowx).CWirk = Schicht(3, rowx).CWirk
            Schicht(Schichtbereich, rowx).Dicke = Schicht(3, rowx).Dicke
            Schicht(Schichtbereich, rowx).Muster = Schicht(3, rowx).Muster
            Schicht(Schichtbereich, rowx).MueMin = Schicht(3, rowx).MueMin
            Schicht(Schichtbereich, rowx).MueMax = Schicht(3, rowx).MueMax

        Next rowx

        Alles_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Same copy as the region 1 handler, with region 4 as the source.
    ''' </summary>
    Private Sub Kopie_Schicht_4_Click(sender As Object, e As System.EventArgs) Handles Kopie_Schicht_4.Click

        Dim rowx As Single

        Dim Schichtbereich As Single = TabSchichtbereiche.SelectedTab.Index + 1
        Dim Schicht = Bauteilaufbau.Schichtaufbau

        For rowx = 1 To 15

            Schicht(Schichtbereich, rowx).Material = Schicht(4, rowx).Material
            Schicht(Schichtbereich, rowx).Dichte = Schicht(4, rowx).Dichte
            Schicht(Schichtbereich, rowx).Lambda = Schicht(4, rowx).Lambda
            Schicht(Schichtbereich, rowx).CWirk = Schicht(4, rowx).CWirk
            Schicht(Schichtbereich, rowx).Dicke = Schicht(4, rowx).Dicke
            Schicht(Schichtbereich, rowx).Muster = Schicht(4, rowx).Muster
            Schicht(Schichtbereich, rowx).MueMin = Schicht(4, rowx).MueMin
            Schicht(Schichtbereich, rowx).MueMax = Schicht(4, rowx).MueMax

        Next rowx

        Alles_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Opens the copy menu and disables the entry that copies from region 1, leaving the other
    ''' three sources selectable. ContextMenuStrip.Show returns at once, so the enabled states set
    ''' afterwards are already in effect while the menu is open.
    ''' </summary>
    Private Sub Button_Schichtbereich_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Schichtbereich_1.Click

        ' The position is relative to sender, so 0, 0 is the button's top-left corner.
        ContextMenuStrip1.Show(sender, 0, 0)

        Kopie_Schicht_1.Enabled = False
        Kopie_Schicht_2.Enabled = True
        Kopie_Schicht_3.Enabled = True
        Kopie_Schicht_4.Enabled = True

    End Sub

    ''' <summary>
    ''' Same as the region 1 button, except that the copy-from-region-2 entry is disabled.
    ''' </summary>
    Private Sub Button_Schichtbereich_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Schichtbereich_2.Click

        ContextMenuStrip1.Show(sender, 0, 0)

        Kopie_Schicht_1.Enabled = True
        Kopie_Schicht_2.Enabled = False
        Kopie_Schicht_3.Enabled = True
        Kopie_Schicht_4.Enabled = True

    End Sub

    ''' <summary>
    ''' Same as the region 1 button, except that the copy-from-region-3 entry is disabled.
    ''' </summary>
    Private Sub Button_Schichtbereich_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Schichtbereich_3.Click

        ContextMenuStrip1.Show(sender, 0, 0)

        Kopie_Schicht_1.Enabled = True
        Kopie_Schicht_2.Enabled = True
        Kopie_Schicht_3.Enabled = False
        Kopie_Schicht_4.Enabled = True

    End Sub

    ''' <summary>
    ''' Same as the region 1 button, except that the copy-from-region-4 entry is disabled.
    ''' </summary>
    Private Sub Button_Schichtbereich_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Schichtbereich_4.Click

        ContextMenuStrip1.Show(sender, 0, 0)

        Kopie_Schicht_1.Enabled = True
        Kopie_Schicht_2.Enabled = True
        Kopie_Schicht_3.Enabled = True
        Kopie_Schicht_4.Enabled = False

    End Sub


    Private Sub TextBox_Schichtauswahl_Dicke_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Schichtauswahl_Dicke.Click

        ' MousePosition is in screen coordinates, which is what this Show overload expects, so the
        ' thickness menu opens at the cursor.
        ContextMenuStrip2.Show(MousePosition.X, MousePosition.Y)

    End Sub
    ''' <summary>
    ''' Every thickness menu item shares this handler. The chosen value comes from the clicked
    ''' item's Tag, read late-bound through sender, and is written as text into the thickness box.
    ''' </summary>
    Private Sub Menu_Dicke_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Dicke_01.Click, Menu_Dicke_03.Click, Menu_Dicke_04.Click, Menu_Dicke_05.Click, Menu_Dicke_06.Click, Menu_Dicke_07.Click, Menu_Dicke_08.Click, Menu_Dicke_09.Click, Menu_Dicke_10.Click, Menu_Dicke_02.Click, Menu_Dicke_11.Click, Menu_Dicke_12.Click, Menu_Dicke_13.Click, Menu_Dicke_14.Click, Menu_Dicke_15.Click, Menu_Dicke_16.Click, Menu_Dicke_17.Click, Menu_Dicke_18.Click, Menu_Dicke_19.Click, Menu_Dicke_20.Click, Menu_Dicke_21.Click, Menu_Dicke_22.Click, Menu_Dicke_23.Click

        TextBox_Schichtauswahl_Dicke.Text = sender.tag

    End Sub

    ''' <summary>
    ''' Shows the climate edit box and fills it from Klima when DIN_Norm_4108_3 is 0, or from
    ''' Klima_2010 when it is 1. Any other value shows the box with its fields unchanged. Both cases
    ''' fill every field, including the ones they hide.
    ''' </summary>
    Private Sub Button_Klimadaten_bearbeiten_Click(sender As Object, e As EventArgs) Handles Button_Klimadaten_bearbeiten.Click
        Box_Klima_editieren.Visible = True

        With Bauteilaufbau
            Select Case .DIN_Norm_4108_3
                Case Is = 0
                    Text_Tau_Temp_Innen.Text = .Klima.Tau_Temp_Innen
                    Text_Tau_Temp_Aussen.Text = .Klima.Tau_Temp_Aussen
                    Text_Tau_Feucht_Innen.Text = .Klima.Tau_Feucht_Innen
                    Text_Tau_Feucht_Aussen.Text = .Klima.Tau_Feucht_Aussen
                    Text_Tau_Stunden.Text = .Klima.Tau_Dauer

                    Text_Dunst_Temp_Innen.Text = .Klima.Dunst_Temp_Innen
                    Text_Dunst_Temp_Aussen.Text = .Klima.Dunst_Temp_Aussen
                    Text_Dunst_Feucht_Innen.Text = .Klima.Dunst_Feucht_Innen
                    Text_Dunst_Feucht_Aussen.Text = .Klima.Dunst_Feucht_Aussen
                    Text_Dunst_Stunden.Text = .Klima.Dunst_Dauer
                    Text_Dunst_Wasserdampfteildruck_Innen.Text = .Klima.Dunst_Wasserdampfteildruck_Innen
                    Text_Dunst_Wasserdampfteildruck_Aussen.Text = .Klima.Dunst_Wasserdampfteildruck_Aussen
                    Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text = .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                    Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text = .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Dach

                    ' In the first data set the diffusion period is entered as temperatures and
                    ' humidities, so the vapour-pressure fields and their labels are hidden.
                    Text_Dunst_Temp_Innen.Visible = True
                    Text_Dunst_Temp_Aussen.Visible = True
                    Text_Dunst_Feucht_Innen.Visible = True
                    Text_Dunst_Feucht_Aussen.Visible = True
                    Text_Dunst_Wasserdampfteildruck_Innen.Visible = False
                    Text_Dunst_Wasserdampfteildruck_Aussen.Visible = False
                    Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Visible = False
                    Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Visible = False
                    Label_Klima_Wasserdampfteildruck.Visible = False
                    Label_Klima_Saettigungsdampfdruck_Wand.Visible = False
                    Label_Klima_Saettigungsdampfdruck_Dach.Visible = False

                Case Is = 1
                    Text_Tau_Temp_Innen.Text = .Klima_2010.Tau_Temp_Innen
                    Text_Tau_Temp_Aussen.Text = .Klima_2010.Tau_Temp_Aussen
                    Text_Tau_Feucht_Innen.Text = .Klima_2010.Tau_Feucht_Innen
                    Text_Tau_Feucht_Aussen.Text = .Klima_2010.Tau_Feucht_Aussen
                    Text_Tau_Stunden.Text = .Klima_2010.Tau_Dauer

                    Text_Dunst_Temp_Innen.Text = .Klima_2010.Dunst_Temp_Innen
                    Text_Dunst_Temp_Aussen.Text = .Klima_2010.Dunst_Temp_Aussen
                    Text_Dunst_Feucht_Innen.Text = .Klima_2010.Dunst_Feucht_Innen
                    Text_Dunst_Feucht_Aussen.Text = .Klima_2010.Dunst_Feucht_Aussen
                    Text_Dunst_Stunden.Text = .Klima_2010.Dunst_Dauer
                    Text_Dunst_Wasserdampfteildruck_Innen.Text = .Klima_2010.Dunst_Wasserdampfteildruck_Innen
                    Text_Dunst_Wasserdampfteildruck_Aussen.Text = .Klima_2010.Dunst_Wasserdampfteildruck_Aussen
                    Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text = .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                    Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text = .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach

                    ' The second data set reverses this: the diffusion temperature and humidity
                    ' boxes are hidden, and the partial-pressure and saturation-pressure fields
                    ' and labels are shown.
                    Text_Dunst_Temp_Innen.Visible = False
                    Text_Dunst_Temp_Aussen.Visible = False
                    Text_Dunst_Feucht_Innen.Visible = False
                    Text_Dunst_Feucht_Aussen.Visible = False
                    Text_Dunst_Wasserdampfteildruck_Innen.Visible = True
                    Text_Dunst_Wasserdampfteildruck_Aussen.Visible = True
                    Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Visible = True
                    Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Visible = True
                    Label_Klima_Wasserdampfteildruck.Visible = True
                    Label_Klima_Saettigungsdampfdruck_Wand.Visible = True
                    Label_Klima_Saettigungsdampfdruck_Dach.Visible = True

            End Select

        End With

        ' Focus goes to the first climate field so editing can start at once.
        Text_Tau_Temp_Innen.Select()
    End Sub

End Class
