Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinTabbedMdi

Partial Public Class Form_Bauteil_Fenster_Detail_WB_4108
	Inherits System.Windows.Forms.Form

    Private Sub Form_Bauteil_Fenster_Detail_WB_4108_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Zaehler As Single
        With VB_BT_Fenster(VB_Nummer_Bauteil)
            Me.Text_Bezeichnung.Text = .Bezeichnung
            Me.CheckAktiv.Checked = .Aktiv

            ' Each of these loops selects the item whose ItemData equals the stored code. If no
            ' item matches, the combo keeps its previous selection and no change handler runs for
            ' it.
            For Zaehler = 0 To Me.Auswahl_Berechnungsart.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Berechnungsart, Zaehler) = .Berechnungsart Then
                    Me.Auswahl_Berechnungsart.SelectedIndex = Zaehler
                End If
            Next Zaehler

            Me.FormelControl_Flaeche.Wert = FormatNumber(.Herstellerwerte_Flaeche)
            Me.FormelControl_Flaeche.Formel = (.Herstellerwerte_Flaeche_Formel)

            Me.Text_Herstellerwerte_UWert.Text = .Herstellerwerte_UWert
            Me.Text_Herstellerwerte_GWert.Text = .Herstellerwerte_GWert

            For Zaehler = 0 To Me.Auswahl_Referenzbauteil.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Referenzbauteil, Zaehler) = .Referenzfenster Then
                    Me.Auswahl_Referenzbauteil.SelectedIndex = Zaehler
                End If
            Next Zaehler

            Me.Text_Breite.Text = FormatNumber(.Fensterbreite)
            Me.Text_Hoehe.Text = FormatNumber(.Fensterhoehe)
            Me.Text_Rahmendicke.Text = FormatNumber(.Rahmendicke)
            Me.Text_Anzahl.Text = FormatNumber(.Fensteranzahl, 0)
            For Zaehler = 0 To Me.Auswahl_Verglasung.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Verglasung, Zaehler) = .Verglasung_Auswahl Then
                    Me.Auswahl_Verglasung.SelectedIndex = Zaehler
                End If
            Next Zaehler
            ' The selection above fires Auswahl_Verglasung_SelectedIndexChanged, which fills both
            ' text boxes from VB_Konstante. These stored values must be written after the
            ' selection, or the table values would replace the project's own.
            Text_UWert_Verglasung.Text = FormatNumber(.Verglasung.UWert)
            Text_GWert.Text = FormatNumber(.Verglasung.GWert)

            For Zaehler = 0 To Me.Auswahl_Rahmen.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Rahmen, Zaehler) = .Rahmen_Auswahl Then
                    Me.Auswahl_Rahmen.SelectedIndex = Zaehler
                End If
            Next Zaehler
            ' The same applies here: the stored frame U-value must come after the Auswahl_Rahmen
            ' selection, or the table value from the handler would remain.
            Text_UWert_Rahmen.Text = FormatNumber(.Rahmen.UWert)

            For Zaehler = 0 To Me.Auswahl_Abstandshalter.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Abstandshalter, Zaehler) = .Abstandshalter_Auswahl Then
                    Me.Auswahl_Abstandshalter.SelectedIndex = Zaehler
                End If
            Next Zaehler
            ' The same applies here: the stored spacer U-value must come after the
            ' Auswahl_Abstandshalter selection, or the table value would remain.
            Text_UWert_Abstandshalter.Text = FormatNumber(.Abstandshalter.UWert)

            For Zaehler = 0 To Me.Auswahl_Nutzungsart.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Nutzungsart, Zaehler) = .Nutzungsart Then
                    Me.Auswahl_Nutzungsart.SelectedIndex = Zaehler
                End If
            Next Zaehler
            Me.Text_Neigung.Text = FormatNumber(.Neigung)

            For Zaehler = 0 To Me.Auswahl_Himmelsrichtung.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Himmelsrichtung, Zaehler) = .Himmelsrichtung Then
                    Me.Auswahl_Himmelsrichtung.SelectedIndex = Zaehler
                End If
            Next Zaehler


            For Zaehler = 0 To Me.Auswahl_Sonnenschutz_Art.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Sonnenschutz_Art, Zaehler) = .Sonnenschutz_Art Then
                    Me.Auswahl_Sonnenschutz_Art.SelectedIndex = Zaehler
                End If
            Next Zaehler

            ' Setting this raises CheckedChanged only when the value differs. The three angle
            ' combos then stay enabled as in the designer for an unchecked value.
            Me.Check_Verschattung_Standard.Checked = .Verschattung_Standard

            For Zaehler = 0 To Me.Auswahl_Horizontwinkel.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Horizontwinkel, Zaehler) = .Faktor_F_h Then
                    Me.Auswahl_Horizontwinkel.SelectedIndex = Zaehler
                End If
            Next Zaehler

            For Zaehler = 0 To Me.Auswahl_Ueberhangwinkel.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Ueberhangwinkel, Zaehler) = .Faktor_F_o Then
                    Me.Auswahl_Ueberhangwinkel.SelectedIndex = Zaehler
                End If
            Next Zaehler

            For Zaehler = 0 To Me.Auswahl_Seitenwinkel.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Seitenwinkel, Zaehler) = .Faktor_F_f Then
                    Me.Auswahl_Seitenwinkel.SelectedIndex = Zaehler
                End If
            Next Zaehler

            ' This must run after the Nutzungsart selection. For use types 0 and 5, that handler
            ' forces Auswahl_Wintergarten to index 0, and this loop then restores the stored
            ' entry.
            For Zaehler = 0 To Me.Auswahl_Wintergarten.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Wintergarten, Zaehler) = .Wintergarten Then
                    Me.Auswahl_Wintergarten.SelectedIndex = Zaehler
                End If
            Next Zaehler

            Me.Text_Wintergarten_Verschattung_1.Text = CStr(.Faktor_F_S_w)
            Me.Text_Wintergarten_Sonnenschutz_1.Text = CStr(.Faktor_F_C_w)
            Me.Text_Wintergarten_Rahmenanteil_1.Text = CStr(.Faktor_F_F_w)
            Me.Text_Wintergarten_Strahlungseinfall_1.Text = CStr(.Faktor_F_W_w)

            Me.Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil

            For Zaehler = 0 To Me.Auswahl_Bauteilnachweis.Items.Count - 1
                If Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Bauteilnachweis, Zaehler) = .Bauteilverfahren Then
                    Me.Auswahl_Bauteilnachweis.SelectedIndex = Zaehler
                End If
            Next Zaehler

            ' This is called directly because setting SelectedIndex to the index it already has
            ' raises no SelectedIndexChanged. It runs after the Nutzungsart selection, so a
            ' nonzero reference window ends with both manufacturer fields locked and refilled from
            ' VB_Referenzfenster, replacing the values loaded above.
            Me.Referenzbauteil_Auswahl(eventSender, eventArgs)

            ' The area and U-value labels show current figures as soon as the dialog opens,
            ' without pressing Berechnen.
            Aktualisieren()
        End With
    End Sub


    Private Sub Button_Berechnen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Berechnen.Click
        Aktualisieren()
    End Sub

    Private Sub Aktualisieren()
        Dim Fenster As New DLL_Structure.Class_Fenster
        Dim Flaeche As Single
        Dim UWert As Single

        ' Any text that is not a number makes a conversion throw. The catch then shows a message
        ' and leaves both labels showing their previous text.
        Try
            ' Total area is width times height times count, for example 1.2 m by 1.5 m by 2
            ' windows gives 3.6 m². The count is used only here. The U-value below is computed per
            ' single window by Class_Fenster.
            Flaeche = CDbl(Me.Text_Breite.Text) * CDbl(Me.Text_Hoehe.Text) * CDbl(Me.Text_Anzahl.Text)

            With Fenster
                .Clear()
                .Breite = CSng(Me.Text_Breite.Text)
                .Hoehe = CSng(Me.Text_Hoehe.Text)
                .Rahmendicke = CSng(Me.Text_Rahmendicke.Text)

                .U_Wert_Verglasung = CSng(Me.Text_UWert_Verglasung.Text)
                .U_Wert_Rahmen = CSng(Me.Text_UWert_Rahmen.Text)
                .U_Wert_Abstandshalter = CSng(Me.Text_UWert_Abstandshalter.Text)

                .Berechnung_Fenster()

                UWert = .UWERT
            End With

            ' ChrW(178) is the superscript two in m².
            Me.Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche) & ": " & FormatNumber(Flaeche) & " [m" & ChrW(178) & "]"
            Me.Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(UWert) & " [W/(m" & ChrW(178) & "K)]"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OK.Click
        Try

            ' A window component needs a name, so OK does nothing else until one is entered.
            If Me.Text_Bezeichnung.Text = "" Then
                MsgBox(MySprache(My.Settings.Meldung_Bezeichnung_fehlt))
                Me.Text_Bezeichnung.Select()
                Exit Sub
            End If

            ' The form is hidden before the values are written. If the close is cancelled,
            ' OnClosing makes it visible again.
            Me.Visible = False

            ' Fields are written in order. If a conversion fails, the catch stops at that field,
            ' the fields already assigned stay changed, and the dialog is shown again with a message.
            With VB_BT_Fenster(VB_Nummer_Bauteil)
                .Bezeichnung = Me.Text_Bezeichnung.Text
                .Aktiv = Me.CheckAktiv.Checked

                .Berechnungsart = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Berechnungsart, Me.Auswahl_Berechnungsart.SelectedIndex)

                .Herstellerwerte_Flaeche = (Me.FormelControl_Flaeche.Wert)
                .Herstellerwerte_Flaeche_Formel = (Me.FormelControl_Flaeche.Formel)
                .Herstellerwerte_UWert = CSng(Me.Text_Herstellerwerte_UWert.Text)
                .Herstellerwerte_GWert = CSng(Me.Text_Herstellerwerte_GWert.Text)

                .Referenzfenster = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Referenzbauteil, Me.Auswahl_Referenzbauteil.SelectedIndex)

                .Fensterbreite = CSng(Me.Text_Breite.Text)
                .Fensterhoehe = CSng(Me.Text_Hoehe.Text)
                .Rahmendicke = CSng(Me.Text_Rahmendicke.Text)
                .Fensteranzahl = CSng(Me.Text_Anzahl.Text)

                .Verglasung_Auswahl = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Verglasung, Me.Auswahl_Verglasung.SelectedIndex)
                .Verglasung.UWert = CSng(Me.Text_UWert_Verglasung.Text)
                .Verglasung.GWert = CSng(Me.Text_GWert.Text)

                .Rahmen_Auswahl = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Rahmen, Me.Auswahl_Rahmen.SelectedIndex)
                .Rahmen.UWert = CSng(Me.Text_UWert_Rahmen.Text)

                .Abstandshalter_Auswahl = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Abstandshalter, Me.Auswahl_Abstandshalter.SelectedIndex)
                .Abstandshalter.UWert = CSng(Me.Text_UWert_Abstandshalter.Text)

                .Nutzungsart = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Nutzungsart, Me.Auswahl_Nutzungsart.SelectedIndex)
                .Neigung = CSng(Me.Text_Neigung.Text)
                .Himmelsrichtung = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Himmelsrichtung, Me.Auswahl_Himmelsrichtung.SelectedIndex)


                .Sonnenschutz_Art = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Sonnenschutz_Art, Me.Auswahl_Sonnenschutz_Art.SelectedIndex)

                .Verschattung_Standard = Me.Check_Verschattung_Standard.Checked
                .Faktor_F_h = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Horizontwinkel, Me.Auswahl_Horizontwinkel.SelectedIndex)
                .Faktor_F_o = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Ueberhangwinkel, Me.Auswahl_Ueberhangwinkel.SelectedIndex)
                .Faktor_F_f = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Seitenwinkel, Me.Auswahl_Seitenwinkel.SelectedIndex)

                .Wintergarten = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Wintergarten, Me.Auswahl_Wintergarten.SelectedIndex)

                .Faktor_F_S_w = CSng(Me.Text_Wintergarten_Verschattung_1.Text)
                .Faktor_F_C_w = CSng(Me.Text_Wintergarten_Sonnenschutz_1.Text)
                .Faktor_F_F_w = CSng(Me.Text_Wintergarten_Rahmenanteil_1.Text)
                .Faktor_F_W_w = CSng(Me.Text_Wintergarten_Strahlungseinfall_1.Text)

                .Berechnung_Fensterflaechenanteil = Me.Check_Berechnung_Fensterflaechenanteil.Checked

                .Bauteilverfahren = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Bauteilnachweis, Me.Auswahl_Bauteilnachweis.SelectedIndex)
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Visible = True
            Exit Sub
        End Try

        ' This flag is set before Close so that OnClosing skips the discard question for OK and
        ' Cancel.
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub

    Private Sub Button_Abbrechen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Abbrechen.Click
        Me.Visible = False
        Sofortbeenden = 1
        formschliessen(Me.Name)
        Me.Close()
    End Sub


    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        ' The flag is 0 only when the form is closed some other way, for example by the title bar.
        ' Then the user is asked first.
        If Sofortbeenden = 0 Then
            Dim Nachfrage As Single
            Nachfrage = CInt(MsgBox(MySprache(My.Settings.Meldung_Fenster_beenden), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung)))
            ' On No the close is cancelled and the form shown again, which undoes the hiding done
            ' by OK or Cancel.
            If Nachfrage = MsgBoxResult.No Then
                e.Cancel = True
                Me.Visible = True
            Else
                formschliessen(Me.Name)
            End If
        End If
    End Sub


    Private Sub Text_Flaeche_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text_UWert_Abstandshalter.LostFocus, Text_UWert_Rahmen.LostFocus, Text_GWert.LostFocus, Text_UWert_Verglasung.LostFocus, Text_Rahmendicke.LostFocus, Text_Anzahl.LostFocus, Text_Hoehe.LostFocus, Text_Breite.LostFocus, Text_Neigung.LostFocus, Text_Herstellerwerte_GWert.LostFocus, Text_Herstellerwerte_UWert.LostFocus, Text_Rahmenanteil.LostFocus
        ' A box that is not numeric is reset to 0 and keeps the focus. This keeps the CSng
        ' conversions in Aktualisieren and Button_OK_Click from failing for these boxes.
        ' Text_Bezeichnung is not checked here.
        If IsNumeric(eventSender.Text) = False Then
            eventSender.text = 0
            eventSender.select()
            Exit Sub
        End If
    End Sub

    Private Sub Auswahl_Berechnungsart_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Berechnungsart.SelectedIndexChanged
        Dim Berechnungsart As Single

        Berechnungsart = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Berechnungsart, Me.Auswahl_Berechnungsart.SelectedIndex)
        ' Code 0 shows the DIN 10077 inputs and the calculation. Code 2 shows manufacturer values
        ' and hides the calculated labels. Code 1 and codes not listed leave the visibility as it
        ' was.
        Select Case Berechnungsart
            Case 0
                Me.Frame_Herstellerwerte.Visible = False
                Me.Frame_DIN10077.Visible = True

                Me.Label_Flaeche.Visible = True
                Me.Label_UWert.Visible = True
                Me.Button_Berechnen.Visible = True
            Case 1
                Exit Sub
            Case 2
                Me.Frame_Herstellerwerte.Visible = True
                Me.Frame_DIN10077.Visible = False

                Me.Label_Flaeche.Visible = False
                Me.Label_UWert.Visible = False
                Me.Button_Berechnen.Visible = False
        End Select
    End Sub

    Private Sub Check_Verschattung_Standard_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check_Verschattung_Standard.CheckedChanged
        With Me.Check_Verschattung_Standard
            ' With standard shading, the horizon, overhang and side angle choices are locked.
            ' Their stored selections are kept and still saved.
            If .Checked = True Then
                Me.Auswahl_Horizontwinkel.Enabled = False
                Me.Auswahl_Ueberhangwinkel.Enabled = False
                Me.Auswahl_Seitenwinkel.Enabled = False
            Else
                Me.Auswahl_Horizontwinkel.Enabled = True
                Me.Auswahl_Ueberhangwinkel.Enabled = True
                Me.Auswahl_Seitenwinkel.Enabled = True
            End If
        End With
    End Sub

    Private Sub Auswahl_Verglasung_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Verglasung.SelectedIndexChanged
        Dim Auswahl As Single
        Auswahl = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Verglasung, Me.Auswahl_Verglasung.SelectedIndex)

        ' ItemData is used as the index into the VB_Konstante tables. Every change of selection
        ' overwrites any U-value or g-value typed by hand.
        Me.Text_UWert_Verglasung.Text = FormatNumber(VB_Konstante.Verglasung(Auswahl).UWert)
        Me.Text_GWert.Text = FormatNumber(VB_Konstante.Verglasung(Auswahl).GWert)
    End Sub

    Private Sub Auswahl_Rahmen_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Rahmen.SelectedIndexChanged
        Dim Auswahl As Single

        Auswahl = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Rahmen, Me.Auswahl_Rahmen.SelectedIndex)
        Me.Text_UWert_Rahmen.Text = FormatNumber(VB_Konstante.Rahmen(Auswahl).UWert)
    End Sub

    Private Sub Auswahl_Abstandshalter_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Abstandshalter.SelectedIndexChanged
        Dim Auswahl As Single

        Auswahl = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Abstandshalter, Me.Auswahl_Abstandshalter.SelectedIndex)
        Me.Text_UWert_Abstandshalter.Text = FormatNumber(VB_Konstante.Abstandshalter(Auswahl).UWert)
    End Sub

    Private Sub Auswahl_Nutzungsart_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Nutzungsart.SelectedIndexChanged
        Dim Nutzungsart As Single

        Nutzungsart = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Nutzungsart, Me.Auswahl_Nutzungsart.SelectedIndex)
        ' Codes 0 and 5 hide the conservatory tab, which is tab index 2, and reset the
        ' conservatory to the first entry. Codes 1 to 3 show the first conservatory frame and lock
        ' the glazing g-value. Code 4 shows the second frame and locks both g-values. Other codes
        ' change nothing.
        Select Case Nutzungsart
            Case 0, 5
                Me.UltraTabControl1.Tabs(2).Visible = False
                Me.Auswahl_Wintergarten.SelectedIndex = 0 'Kein Wintergarten als innliegender Sonnenschutz

                Me.Text_Herstellerwerte_GWert.Enabled = True
                Me.Text_GWert.Enabled = True

            Case 1, 2, 3
                Me.UltraTabControl1.Tabs(2).Visible = True
                Me.Frame_Wintergarten_1.Visible = True
                Me.Frame_Wintergarten_2.Visible = False

                Me.Text_Herstellerwerte_GWert.Enabled = True
                Me.Text_GWert.Enabled = False

            Case 4
                Me.UltraTabControl1.Tabs(2).Visible = True
                Me.Frame_Wintergarten_1.Visible = False
                Me.Frame_Wintergarten_2.Visible = True

                Me.Text_Herstellerwerte_GWert.Enabled = False
                Me.Text_GWert.Enabled = False


        End Select
    End Sub

    Private Sub Auswahl_Wintergarten_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Wintergarten.SelectedIndexChanged
        Dim Auswahl As Single

        ' ItemData indexes VB_BT_Wintergarten. These second-frame fields are only filled here and
        ' are not written back in Button_OK_Click.
        Auswahl = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Wintergarten, Me.Auswahl_Wintergarten.SelectedIndex)
        Me.Text_Wintergarten_Verschattung_2.Text = CStr(VB_BT_Wintergarten(Auswahl).Faktor_F_S_e)
        Me.Text_Wintergarten_Sonnenschutz_2.Text = CStr(VB_BT_Wintergarten(Auswahl).Faktor_F_C_e)
        Me.Text_Wintergarten_Rahmenanteil_2.Text = CStr(VB_BT_Wintergarten(Auswahl).Faktor_F_F_e)
        Me.Text_Wintergarten_Strahlungseinfall_2.Text = CStr(VB_BT_Wintergarten(Auswahl).Faktor_F_W_e)
        Me.Text_Wintergarten_Energiedurchlassgrad_2.Text = CStr(VB_BT_Wintergarten(Auswahl).Faktor_g_e)

    End Sub

    Private Sub Auswahl_Referenzbauteil_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Referenzbauteil.SelectedIndexChanged
        Me.Referenzbauteil_Auswahl(eventSender, eventArgs)
        Referenzbauteil_Auswahl(eventSender, eventArgs)
    End Sub

    Private Sub Referenzbauteil_Auswahl(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Referenzbauteil As Single

        Try
            Referenzbauteil = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Referenzbauteil, Me.Auswahl_Referenzbauteil.SelectedIndex)
            ' Reference 0 means the user's own manufacturer values, which stay editable. Any other
            ' code copies the U-value and g-value from VB_Referenzfenster and locks both fields.
            If Referenzbauteil = 0 Then
                Me.Text_Herstellerwerte_UWert.Enabled = True
                Me.Text_Herstellerwerte_GWert.Enabled = (Me.Auswahl_Nutzungsart.SelectedIndex < 0 OrElse Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Me.Auswahl_Nutzungsart, Me.Auswahl_Nutzungsart.SelectedIndex) <> 4)
            Else
                Me.Text_Herstellerwerte_UWert.Enabled = False
                Me.Text_Herstellerwerte_UWert.Text = FormatNumber(VB_Referenzfenster(Referenzbauteil).UWert)
                Me.Text_Herstellerwerte_GWert.Enabled = False
                Me.Text_Herstellerwerte_GWert.Text = FormatNumber(VB_Referenzfenster(Referenzbauteil).GWert)
            End If
        Catch ex As Exception
            ' An error here is shown to the user with its stack trace instead of being ignored.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    Private Sub Text_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text_UWert_Abstandshalter.Enter, Text_UWert_Rahmen.Enter, Text_GWert.Enter, Text_UWert_Verglasung.Enter, Text_Rahmendicke.Enter, Text_Anzahl.Enter, Text_Hoehe.Enter, Text_Breite.Enter, Text_Bezeichnung.Enter, Text_Neigung.Enter
        Text_Markieren(eventSender)
    End Sub


End Class
