' Fills the roof-window detail form from entry VB_Nummer_Bauteil of VB_BT_Dachfenster and
' recomputes the shown area and U-value. Form_Detail_Load copies the stored fields into text
' boxes, check boxes, radio buttons and combo boxes, then calls Aktualisieren and the zone handler
' so the computed labels and zone-dependent controls match the loaded data. Aktualisieren reads
' dimensions and component U-values back from the text boxes, passes them through a fresh
' Class_Fenster and writes the results to the labels. The Berechnen button reruns that calculation
' after the user edits values.
Imports DLL_Structure
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Bauteil_Dachfenster_Detail_18599
    Inherits System.Windows.Forms.Form

    Private Sub Form_Detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every read in this block comes from the entry at VB_Nummer_Bauteil, so that index must
        ' be set to a valid element before the form is shown.
        With VB_BT_Dachfenster(VB_Nummer_Bauteil)
            Text_Bezeichnung.Text = .Bezeichnung
            CheckAktiv.Checked = .Aktiv
            'Berechnungsart bestimmen


            Dim Zaehler As Single

            ' Each combo box is selected by scanning all items and comparing the item's ItemData
            ' with the stored code. If several items match, the last one wins. If none match,
            ' SelectedIndex keeps its previous value. The lists below repeat this pattern.
            For Zaehler = 0 To Auswahl_Berechnungsart.Items.Count - 1
                If GetItemData(Auswahl_Berechnungsart, CInt(Zaehler)) = .Berechnungsart Then Auswahl_Berechnungsart.SelectedIndex = CInt(Zaehler)
            Next Zaehler

            ' FormatNumber with -1 uses the system's default digit count and decimal separator,
            ' which the CSng conversions in Aktualisieren read back under the same culture.
            FormelControl_Flaeche.Wert = FormatNumber(.Herstellerwerte_Flaeche, -1)
            FormelControl_Flaeche.Formel = .Herstellerwerte_Flaeche_Formel
            Text_Herstellerwerte_UWert.Text = .Herstellerwerte_UWert
            Text_Herstellerwerte_GWert.Text = .Herstellerwerte_GWert
            Text_Herstellerwerte_TD65.Text = .Herstellerwerte_TD65

            Text_Breite.Text = FormatNumber(.Fensterbreite, -1)
            Text_Hoehe.Text = FormatNumber(.Fensterhoehe, -1)
            Text_Bruestung.Text = FormatNumber(.Bruestungshoehe)
            Text_Rahmendicke.Text = FormatNumber(.Rahmendicke, -1)
            ' The window count is shown with zero decimals, so 2 appears as "2" rather than
            ' "2.00".
            Text_Anzahl.Text = FormatNumber(.Fensteranzahl, 0)

            'Verglasungstyp bestimmen

            For Zaehler = 0 To Auswahl_Verglasung.Items.Count - 1
                If GetItemData(Auswahl_Verglasung, CInt(Zaehler)) = .Verglasung_Auswahl Then Auswahl_Verglasung.SelectedIndex = CInt(Zaehler)
            Next Zaehler

            Text_UWert_Verglasung.Text = FormatNumber(.Verglasung.UWert, -1)
            Text_GWert.Text = FormatNumber(.Verglasung.GWert, -1)

            For Zaehler = 0 To Auswahl_Glastyp.Items.Count - 1
                If GetItemData(Auswahl_Glastyp, CInt(Zaehler)) = .Verglasung.Glastyp Then Auswahl_Glastyp.SelectedIndex = CInt(Zaehler)
            Next Zaehler

            Text_Te.Text = FormatNumber(.Verglasung.Teta_e, -1)
            Text_TD65.Text = FormatNumber(.Verglasung.Teta_D65, -1)

            ' GWert_tot entries 1 to 17 map one-to-one to Text_gtot_1 through Text_gtot_17. Index
            ' 0 is not displayed.
            Text_gtot_1.Text = FormatNumber(.Verglasung.GWert_tot(1), -1)
            Text_gtot_2.Text = FormatNumber(.Verglasung.GWert_tot(2), -1)
            Text_gtot_3.Text = FormatNumber(.Verglasung.GWert_tot(3), -1)
            Text_gtot_4.Text = FormatNumber(.Verglasung.GWert_tot(4), -1)
            Text_gtot_5.Text = FormatNumber(.Verglasung.GWert_tot(5), -1)
            Text_gtot_6.Text = FormatNumber(.Verglasung.GWert_tot(6), -1)
            Text_gtot_7.Text = FormatNumber(.Verglasung.GWert_tot(7), -1)
            Text_gtot_8.Text = FormatNumber(.Verglasung.GWert_tot(8), -1)
            Text_gtot_9.Text = FormatNumber(.Verglasung.GWert_tot(9), -1)
            Text_gtot_10.Text = FormatNumber(.Verglasung.GWert_tot(10), -1)
            Text_gtot_11.Text = FormatNumber(.Verglasung.GWert_tot(11), -1)
            Text_gtot_12.Text = FormatNumber(.Verglasung.GWert_tot(12), -1)
            Text_gtot_13.Text = FormatNumber(.Verglasung.GWert_tot(13), -1)
            Text_gtot_14.Text = FormatNumber(.Verglasung.GWert_tot(14), -1)
            Text_gtot_15.Text = FormatNumber(.Verglasung.GWert_tot(15), -1)
            Text_gtot_16.Text = FormatNumber(.Verglasung.GWert_tot(16), -1)
            Text_gtot_17.Text = FormatNumber(.Verglasung.GWert_tot(17), -1)

            'Rahmenart bestimmen

            Dim Zaehler_Rahmen As Single
            For Zaehler_Rahmen = 0 To Auswahl_Rahmen.Items.Count - 1
                If GetItemData(Auswahl_Rahmen, CInt(Zaehler_Rahmen)) = .Rahmen_Auswahl Then Auswahl_Rahmen.SelectedIndex = CInt(Zaehler_Rahmen)
            Next Zaehler_Rahmen

            Text_UWert_Rahmen.Text = FormatNumber(.Rahmen.UWert, -1)

            'Abstandshaltertyp bestimmen

            Dim Zaehler_Abstandshalter As Single
            For Zaehler_Abstandshalter = 0 To Auswahl_Abstandshalter.Items.Count - 1
                If GetItemData(Auswahl_Abstandshalter, CInt(Zaehler_Abstandshalter)) = .Abstandshalter_Auswahl Then Auswahl_Abstandshalter.SelectedIndex = CInt(Zaehler_Abstandshalter)
            Next Zaehler_Abstandshalter

            Text_UWert_Abstandshalter.Text = FormatNumber(.Abstandshalter.UWert, -1)

            'Nutzungsart bestimmen

            Dim Zaehler_Nutzungsart As Single
            For Zaehler_Nutzungsart = 0 To Auswahl_Nutzungsart.Items.Count - 1
                If GetItemData(Auswahl_Nutzungsart, CInt(Zaehler_Nutzungsart)) = .Nutzungsart Then Auswahl_Nutzungsart.SelectedIndex = CInt(Zaehler_Nutzungsart)
            Next Zaehler_Nutzungsart

            'Bestimmung Bauteillage

            Text_Neigung.Text = FormatNumber(.Neigung, -1)

            Dim Zaehler_Himmelsrichtung As Single
            For Zaehler_Himmelsrichtung = 0 To Auswahl_Himmelsrichtung.Items.Count - 1
                If GetItemData(Auswahl_Himmelsrichtung, CInt(Zaehler_Himmelsrichtung)) = .Himmelsrichtung Then Auswahl_Himmelsrichtung.SelectedIndex = CInt(Zaehler_Himmelsrichtung)
            Next Zaehler_Himmelsrichtung

            'Bestimmung Klimazonen

            Dim Zaehler_Zone1 As Single
            For Zaehler_Zone1 = 0 To Auswahl_Zone1.Items.Count - 1
                If GetItemData(Auswahl_Zone1, CInt(Zaehler_Zone1)) = .Zone1 Then Auswahl_Zone1.SelectedIndex = CInt(Zaehler_Zone1)
            Next Zaehler_Zone1

            Dim Zaehler_Zone2 As Single
            For Zaehler_Zone2 = 0 To Auswahl_Zone2.Items.Count - 1
                If GetItemData(Auswahl_Zone2, CInt(Zaehler_Zone2)) = .Zone2 Then Auswahl_Zone2.SelectedIndex = CInt(Zaehler_Zone2)
            Next Zaehler_Zone2

            ' A Zone_Bauteillage other than 1 or 2 leaves both radio buttons in their designer
            ' state.
            Select Case .Zone_Bauteillage
                Case 1
                    Button_Zone_Bauteillage1.Checked = True
                Case 2
                    Button_Zone_Bauteillage2.Checked = True
            End Select

            'Bestimmung Sonnenschutzvorrichtung

            Dim Zaehler_Sonnenschutz_Art As Single
            For Zaehler_Sonnenschutz_Art = 0 To Auswahl_Sonnenschutz_Art.Items.Count - 1
                If GetItemData(Auswahl_Sonnenschutz_Art, CInt(Zaehler_Sonnenschutz_Art)) = .Sonnenschutz_Art Then Auswahl_Sonnenschutz_Art.SelectedIndex = CInt(Zaehler_Sonnenschutz_Art)
            Next Zaehler_Sonnenschutz_Art

            Dim Zaehler_Sonnenschutz_Typ As Single
            For Zaehler_Sonnenschutz_Typ = 0 To Auswahl_Sonnenschutz_Typ.Items.Count - 1
                If GetItemData(Auswahl_Sonnenschutz_Typ, CInt(Zaehler_Sonnenschutz_Typ)) = .Sonnenschutz_Typ Then Auswahl_Sonnenschutz_Typ.SelectedIndex = CInt(Zaehler_Sonnenschutz_Typ)
            Next Zaehler_Sonnenschutz_Typ

            'Bestimmung Verschattung

            Check_Verschattung_Standard.Checked = .Verschattung_Standard

            Dim Zaehler_Horizontwinkel As Single
            For Zaehler_Horizontwinkel = 0 To Auswahl_Horizontwinkel.Items.Count - 1
                ' The horizon, overhang and side-angle lists are matched on the stored factor
                ' values Faktor_F_h, Faktor_F_o and Faktor_F_f. Their ItemData must therefore
                ' carry the same values as these fields for a selection to appear.
                If GetItemData(Auswahl_Horizontwinkel, CInt(Zaehler_Horizontwinkel)) = .Faktor_F_h Then Auswahl_Horizontwinkel.SelectedIndex = CInt(Zaehler_Horizontwinkel)
            Next Zaehler_Horizontwinkel

            Dim Zaehler_Ueberhangwinkel As Single
            For Zaehler_Ueberhangwinkel = 0 To Auswahl_Ueberhangwinkel.Items.Count - 1
                If GetItemData(Auswahl_Ueberhangwinkel, CInt(Zaehler_Ueberhangwinkel)) = .Faktor_F_o Then Auswahl_Ueberhangwinkel.SelectedIndex = CInt(Zaehler_Ueberhangwinkel)
            Next Zaehler_Ueberhangwinkel

            Dim Zaehler_Seitenwinkel As Single
            For Zaehler_Seitenwinkel = 0 To Auswahl_Seitenwinkel.Items.Count - 1
                If GetItemData(Auswahl_Seitenwinkel, CInt(Zaehler_Seitenwinkel)) = .Faktor_F_f Then Auswahl_Seitenwinkel.SelectedIndex = CInt(Zaehler_Seitenwinkel)
            Next Zaehler_Seitenwinkel

            'Bestimmung Tageslichtbereich

            Text_Rahmenanteil.Text = FormatNumber(.Faktor_FF, -1)
            Text_Tageslichtbereich_Tiefe.Text = FormatNumber(.Tageslichtbereich_Tiefe, -1)
            Text_Tageslichtbereich_Breite.Text = FormatNumber(.Tageslichtbereich_Breite, -1)

            Check_Berechnung_Fensterflaechenanteil.Checked = .Berechnung_Fensterflaechenanteil


            ' Runs only after all text boxes are filled, because Aktualisieren reads its inputs
            ' back from them.
            Aktualisieren()

            ' The zone handler is invoked directly, with the load event's sender and e, after the
            ' radio buttons have been set. This lets it react to the loaded Zone_Bauteillage.
            Button_Zone_Bauteillage_Auswahl(sender, e)

        End With
    End Sub

    Private Sub Button_Berechnen_Click(sender As Object, e As EventArgs) Handles Button_Berechnen.Click

        ' Recomputes from whatever is currently typed in the text boxes; nothing is written back
        ' to VB_BT_Dachfenster here.
        Aktualisieren()

    End Sub

    Private Sub Aktualisieren()
        ' Any exception, for example from an empty or non-numeric text box in a conversion, is
        ' caught silently. The remaining steps are skipped and both labels keep their previous
        ' text.
        Try
            Dim FF_Flaeche As Single
            ' The text values are converted implicitly by the multiplication. The area covers all
            ' windows: width 1.2, height 1.5 and count 2 give 1.2 × 1.5 × 2 = 3.6 m².
            FF_Flaeche = CSng(Text_Breite.Text * Text_Hoehe.Text * Text_Anzahl.Text)

            'UWERT

            Dim Dachfenster As New Class_Fenster

            Dim UWERT As Single

            With Dachfenster
                ' Clear resets the new instance before the six inputs are assigned.
                ' Berechnung_Fenster must follow all assignments, because UWERT and FS are only
                ' read afterwards.
                .Clear()

                .Breite = CSng(Text_Breite.Text)
                .Hoehe = CSng(Text_Hoehe.Text)
                .Rahmendicke = CSng(Text_Rahmendicke.Text)

                .U_Wert_Verglasung = CSng(Text_UWert_Verglasung.Text)
                .U_Wert_Rahmen = CSng(Text_UWert_Rahmen.Text)
                .U_Wert_Abstandshalter = CSng(Text_UWert_Abstandshalter.Text)

                ' The U-value comes from one window's width, height and frame thickness. Unlike
                ' the area, it is not scaled by the window count.
                .Berechnung_Fenster()

                UWERT = .UWERT

                ' With standard shading checked, the frame-share box is overwritten with the
                ' calculated FS, replacing the Faktor_FF value shown at load.
                If Check_Verschattung_Standard.Checked Then Text_Rahmenanteil.Text = .FS
            End With

            ' Each label text is built from a localized caption returned by MySprache for a
            ' settings key, followed by the value and a fixed unit string.
            Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche) & ": " & FormatNumber(FF_Flaeche, -1) & " [m²]"
            Label_UWert.Text = MySprache(My.Settings.Beschriftung_UWert) & ": " & FormatNumber(UWERT, -1) & " [W/(m²K)]"


        Catch ex As Exception
        End Try


    End Sub

End Class
