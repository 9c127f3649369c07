' Renders the heating pictures for one plant of the residential building data into PNG files under
' the temporary data path. One method passes the plant's configuration to the schematic control
' and asks it for picture Bildnummer. The two saving methods do the same with the energy results,
' once for the project and once for the reference building. Each fills the heat control and the
' auxiliary-energy control and asks both for a picture, then reads the two PNGs back and stacks
' them into one 1260 by 1640 bitmap, saved as a single PNG. All three methods share the same
' form-level control instances, so each call clears a control before filling it.
Imports System.Drawing.Drawing2D

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the configuration of plant Anlagennummer to the schematic control and has it produce
    ''' picture Bildnummer. Any exception, for example from the Heizung(Anlagennummer) lookup, is
    ''' only shown in a message box with its stack trace and is not rethrown, so the caller carries
    ''' on.
    ''' </summary>
    Private Sub Bild_Heizung_Uebersicht(ByVal Anlagennummer As Integer, ByVal Bildnummer As Integer)

        Try

            'Steuerelement_Heizung_4701_Grafik Grafik

            Steuerelement_Heizung_4701_Grafik1.Clear()
            Steuerelement_Heizung_4701_Grafik1.DatenPfad = VB_Version.DatenPfadTemp
            ' Every value below comes from the same plant entry, so the picture content varies
            ' only with Anlagennummer.
            With VB_Allgemein.Wohnbau.Heizung(Anlagennummer)
                Steuerelement_Heizung_4701_Grafik1.Uebergabe_Berechnung = .q_h_ce_verfahren
                Steuerelement_Heizung_4701_Grafik1.Uebergabe_System = .q_h_ce_Uebergabesystem
                Steuerelement_Heizung_4701_Grafik1.Uebergabe_Regelung = .q_h_ce_Regelung
                Steuerelement_Heizung_4701_Grafik1.Verteilung_Berechnung = .q_h_d_verfahren
                Steuerelement_Heizung_4701_Grafik1.Verteilung_Versorgung = .q_h_d_Versorgung
                Steuerelement_Heizung_4701_Grafik1.Verteilung_Systemtemperatur = .q_h_d_Systemtemperatur
                Steuerelement_Heizung_4701_Grafik1.Speicherung_vorhanden = .q_h_s_kein_Speicher
                Steuerelement_Heizung_4701_Grafik1.Speicherung_Berechnung = .q_h_s_verfahren
                Steuerelement_Heizung_4701_Grafik1.Erzeuger_Berechnung = .q_h_g_verfahren
                Steuerelement_Heizung_4701_Grafik1.Erzeuger_3 = .q_h_g_Erzeuger_3
                Steuerelement_Heizung_4701_Grafik1.Erzeuger_2 = .q_h_g_Erzeuger_2
                Steuerelement_Heizung_4701_Grafik1.Erzeuger_1 = .q_h_g_Erzeuger_1
            End With
            ' Aktiv and Aktualisieren come after all assignments, so the refresh sees the complete
            ' set of values above rather than a partly filled one.
            Steuerelement_Heizung_4701_Grafik1.Aktiv = True
            Steuerelement_Heizung_4701_Grafik1.Aktualisieren()
            ' The caller's number is passed unchanged here, unlike in the reference method, which
            ' adds 100.
            Steuerelement_Heizung_4701_Grafik1.Picture(Bildnummer)
        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the project result picture for plant Anlagennummer. Both controls produce a picture
    ''' numbered Bildnummer, and the two PNGs are then stacked into
    ''' Anlage_Heizung_Projekt_&lt;Bildnummer&gt;.Png. If any step throws, the message box shows the
    ''' error and the combined file is not written by this call.
    ''' </summary>
    Private Sub Bild_Heizung_Projekt_speichern(ByVal Anlagennummer As Integer, ByVal Bildnummer As Integer)
        Try

            'Steuerelement_Heizung_4701_Waerme Grafik

            Steuerelement_Heizung_4701_Waerme1.Clear()
            Steuerelement_Heizung_4701_Waerme1.DatenPfad = VB_Version.DatenPfadTemp
            ' The label is set on every call because the same control also draws the reference
            ' building in Bild_Heizung_Referenz_speichern.
            Steuerelement_Heizung_4701_Waerme1.Bezeichnung = "Projekt"
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(Anlagennummer)
                Steuerelement_Heizung_4701_Waerme1.ANutz = .Nutzflaeche
                ' Q_h and Q_h_m2 are read from the project results as a whole, not from the plant
                ' entry, so the pictures of all plants show the same two values. q_H_TW and q_H_L
                ' come from the Q_W and Q_V entries of the same plant.
                Steuerelement_Heizung_4701_Waerme1.Q_h = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_a
                Steuerelement_Heizung_4701_Waerme1.Q_h_m2 = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_m2
                Steuerelement_Heizung_4701_Waerme1.q_H_TW = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Anlagennummer).q_H_TW
                Steuerelement_Heizung_4701_Waerme1.q_H_L = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(Anlagennummer).q_H_L
                Steuerelement_Heizung_4701_Waerme1.q_H_ce = .q_H_ce
                Steuerelement_Heizung_4701_Waerme1.q_H_d = .q_H_d
                Steuerelement_Heizung_4701_Waerme1.q_H_s = .q_H_s
                Steuerelement_Heizung_4701_Waerme1.q_H_Outg = .q_H_Outg
                ' The shares, generator values, energies and names for slots 1 to 3 are passed
                ' slot by slot, so index n on the control always matches index n of the result
                ' entry.
                Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_1 = .Anteil_H_g_1
                Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_2 = .Anteil_H_g_2
                Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_3 = .Anteil_H_g_3
                Steuerelement_Heizung_4701_Waerme1.e_H_g_1 = .e_H_g_1
                Steuerelement_Heizung_4701_Waerme1.e_H_g_2 = .e_H_g_2
                Steuerelement_Heizung_4701_Waerme1.e_H_g_3 = .e_H_g_3
                Steuerelement_Heizung_4701_Waerme1.q_H_E = .q_H_E
                Steuerelement_Heizung_4701_Waerme1.q_H_E_1 = .q_H_E_1
                Steuerelement_Heizung_4701_Waerme1.q_H_E_2 = .q_H_E_2
                Steuerelement_Heizung_4701_Waerme1.q_H_E_3 = .q_H_E_3
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_1 = .q_H_fP_1
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_2 = .q_H_fP_2
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_3 = .q_H_fP_3
                Steuerelement_Heizung_4701_Waerme1.q_H_P = .q_H_P
                Steuerelement_Heizung_4701_Waerme1.q_H_P_1 = .q_H_P_1
                Steuerelement_Heizung_4701_Waerme1.q_H_P_2 = .q_H_P_2
                Steuerelement_Heizung_4701_Waerme1.q_H_P_3 = .q_H_P_3
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_1 = .q_H_fP_Name_1
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_2 = .q_H_fP_Name_2
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_3 = .q_H_fP_Name_3
            End With
            Steuerelement_Heizung_4701_Waerme1.Aktualisieren()
            ' The composition below loads Anlage_Heizung_Waerme_4701_<Bildnummer>.png, so this
            ' picture must exist before that point.
            Steuerelement_Heizung_4701_Waerme1.Picture(Bildnummer)

            'Steuerelement_Heizung_4701_Hilfsenergie Grafik

            Steuerelement_Heizung_4701_Hilfsenergie1.Clear()
            Steuerelement_Heizung_4701_Hilfsenergie1.DatenPfad = VB_Version.DatenPfadTemp

            ' The two offsets are assigned on every call after Clear, with the same values in both
            ' saving methods.
            Steuerelement_Heizung_4701_Hilfsenergie1.Versatz = -40
            Steuerelement_Heizung_4701_Hilfsenergie1.Versatz_Hoehe = -100

            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(Anlagennummer)
                ' The generator shares go to this control too, next to the per-slot auxiliary
                ' energies.
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_ce_HE = .q_H_ce_HE
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_d_HE = .q_H_d_HE
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_s_HE = .q_H_s_HE
                Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_1 = .Anteil_H_g_1
                Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_2 = .Anteil_H_g_2
                Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_3 = .Anteil_H_g_3
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_1 = .q_H_g_HE_1
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_2 = .q_H_g_HE_2
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_3 = .q_H_g_HE_3
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_E = .q_H_HE_E
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_fP = .q_H_HE_fP
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_P = .q_H_HE_P
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_fP_Name_HE = .q_H_fP_Name_HE
            End With
            Steuerelement_Heizung_4701_Hilfsenergie1.Aktualisieren()
            Steuerelement_Heizung_4701_Hilfsenergie1.Picture(Bildnummer)
            ' pbMap only carries the bitmap into Bild_speichern and is never displayed.
            Dim pbMap As New PictureBox

            ' The height of 1640 equals the two stacked strips below: 870 for the heat picture
            ' plus 770 for the auxiliary-energy picture. Both are stretched to the 1260 width.
            Dim bmpMap As New Bitmap(1260, 1640, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim g1 As Graphics = Graphics.FromImage(bmpMap)

            ' Clearing to white gives an opaque background, because a new 32bpp ARGB bitmap starts
            ' fully transparent.
            g1.Clear(Color.White)

            g1.CompositingQuality = CompositingQuality.HighQuality
            g1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            g1.SmoothingMode = SmoothingMode.HighQuality

            ' DrawImage with a target size scales the loaded picture to 1260 by 870 whatever its
            ' own dimensions.
            g1.DrawImage(Bild_laden(VB_Version.DatenPfadTemp + "\temp\Anlage_Heizung_Waerme_4701_" & Bildnummer & ".png"), 0, 0, 1260, 870)

            ' Drawing starts at y = 870, where the upper strip ends, so the two parts meet without
            ' a gap or overlap.
            g1.DrawImage(Bild_laden(VB_Version.DatenPfadTemp + "\temp\Anlage_Heizung_Hilfsenergie_4701_" & Bildnummer & ".png"), 0, 870, 1260, 770)

            pbMap.Image = bmpMap
            ' The final name carries the plain Bildnummer; for example, number 3 gives
            ' Anlage_Heizung_Projekt_3.Png.
            Bild_speichern(pbMap.Image, VB_Version.DatenPfadTemp & "\temp\Anlage_Heizung_Projekt_" & Bildnummer & ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same steps as the project method, but reads Ergebnisse_Referenzgebaeude and
    ''' shifts the intermediate picture numbers by 100.
    ''' </summary>
    Private Sub Bild_Heizung_Referenz_speichern(ByVal Anlagennummer As Integer, ByVal Bildnummer As Integer)
        Try

            'Steuerelement_Heizung_4701_Waerme Grafik

            Steuerelement_Heizung_4701_Waerme1.Clear()
            Steuerelement_Heizung_4701_Waerme1.DatenPfad = VB_Version.DatenPfadTemp
            ' The label marks the shared heat control as drawing the reference building for this
            ' call.
            Steuerelement_Heizung_4701_Waerme1.Bezeichnung = "Referenzgebäude"
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_H(Anlagennummer)
                Steuerelement_Heizung_4701_Waerme1.ANutz = .Nutzflaeche
                ' As in the project method, Q_h and Q_h_m2 come from the reference results as a
                ' whole rather than from the plant entry.
                Steuerelement_Heizung_4701_Waerme1.Q_h = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_h_a
                Steuerelement_Heizung_4701_Waerme1.Q_h_m2 = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_h_m2
                Steuerelement_Heizung_4701_Waerme1.q_H_TW = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(Anlagennummer).q_H_TW
                Steuerelement_Heizung_4701_Waerme1.q_H_L = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_V(Anlagennummer).q_H_L
                Steuerelement_Heizung_4701_Waerme1.q_H_ce = .q_H_ce
                Steuerelement_Heizung_4701_Waerme1.q_H_d = .q_H_d
                Steuerelement_Heizung_4701_Waerme1.q_H_s = .q_H_s
                Steuerelement_Heizung_4701_Waerme1.q_H_Outg = .q_H_Outg
                Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_1 = .Anteil_H_g_1
                Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_2 = .Anteil_H_g_2
                Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_3 = .Anteil_H_g_3
                Steuerelement_Heizung_4701_Waerme1.e_H_g_1 = .e_H_g_1
                Steuerelement_Heizung_4701_Waerme1.e_H_g_2 = .e_H_g_2
                Steuerelement_Heizung_4701_Waerme1.e_H_g_3 = .e_H_g_3
                Steuerelement_Heizung_4701_Waerme1.q_H_E = .q_H_E
                Steuerelement_Heizung_4701_Waerme1.q_H_E_1 = .q_H_E_1
                Steuerelement_Heizung_4701_Waerme1.q_H_E_2 = .q_H_E_2
                Steuerelement_Heizung_4701_Waerme1.q_H_E_3 = .q_H_E_3
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_1 = .q_H_fP_1
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_2 = .q_H_fP_2
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_3 = .q_H_fP_3
                Steuerelement_Heizung_4701_Waerme1.q_H_P = .q_H_P
                Steuerelement_Heizung_4701_Waerme1.q_H_P_1 = .q_H_P_1
                Steuerelement_Heizung_4701_Waerme1.q_H_P_2 = .q_H_P_2
                Steuerelement_Heizung_4701_Waerme1.q_H_P_3 = .q_H_P_3
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_1 = .q_H_fP_Name_1
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_2 = .q_H_fP_Name_2
                Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_3 = .q_H_fP_Name_3
            End With
            Steuerelement_Heizung_4701_Waerme1.Aktualisieren()
            ' Adding 100 keeps the reference intermediate files apart from the project ones for
            ' the same Bildnummer. Number 3 requests picture 103 here, while the project method
            ' uses 3.
            Steuerelement_Heizung_4701_Waerme1.Picture(Bildnummer + 100)

            'Steuerelement_Heizung_4701_Hilfsenergie Grafik

            Steuerelement_Heizung_4701_Hilfsenergie1.Clear()
            Steuerelement_Heizung_4701_Hilfsenergie1.DatenPfad = VB_Version.DatenPfadTemp

            Steuerelement_Heizung_4701_Hilfsenergie1.Versatz = -40
            Steuerelement_Heizung_4701_Hilfsenergie1.Versatz_Hoehe = -100

            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_H(Anlagennummer)
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_ce_HE = .q_H_ce_HE
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_d_HE = .q_H_d_HE
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_s_HE = .q_H_s_HE
                Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_1 = .Anteil_H_g_1
                Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_2 = .Anteil_H_g_2
                Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_3 = .Anteil_H_g_3
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_1 = .q_H_g_HE_1
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_2 = .q_H_g_HE_2
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_3 = .q_H_g_HE_3
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_E = .q_H_HE_E
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_fP = .q_H_HE_fP
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_P = .q_H_HE_P
                Steuerelement_Heizung_4701_Hilfsenergie1.q_H_fP_Name_HE = .q_H_fP_Name_HE
            End With
            Steuerelement_Heizung_4701_Hilfsenergie1.Aktualisieren()
            ' The offset must match the one used for the heat control, because the composition
            ' below loads both files under the same shifted number.
            Steuerelement_Heizung_4701_Hilfsenergie1.Picture(Bildnummer + 100)
            Dim pbMap As New PictureBox

            Dim bmpMap As New Bitmap(1260, 1640, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim g1 As Graphics = Graphics.FromImage(bmpMap)

            g1.Clear(Color.White)

            g1.CompositingQuality = CompositingQuality.HighQuality
            g1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            g1.SmoothingMode = SmoothingMode.HighQuality

            ' In the path, Bildnummer + 100 is evaluated before the & concatenation because +
            ' binds tighter. Number 3 therefore yields Anlage_Heizung_Waerme_4701_103.png,
            ' matching the picture requested above.
            g1.DrawImage(Bild_laden(VB_Version.DatenPfadTemp + "\temp\Anlage_Heizung_Waerme_4701_" & Bildnummer + 100 & ".png"), 0, 0, 1260, 870)

            g1.DrawImage(Bild_laden(VB_Version.DatenPfadTemp + "\temp\Anlage_Heizung_Hilfsenergie_4701_" & Bildnummer + 100 & ".png"), 0, 870, 1260, 770)

            pbMap.Image = bmpMap
            ' The final file uses the unshifted Bildnummer, so number 3 gives
            ' Anlage_Heizung_Referenz_3.Png, alongside Anlage_Heizung_Projekt_3.Png from the
            ' project method.
            Bild_speichern(pbMap.Image, VB_Version.DatenPfadTemp & "\temp\Anlage_Heizung_Referenz_" & Bildnummer & ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch ex As Exception
            ' As in the other methods, the error is only displayed and execution returns to the
            ' caller.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub
End Class
