' Renders the hot-water plant graphics for the print form. One method passes a plant's settings to
' a schematic control and has it produce a picture for a given number. Two others pass the
' calculated results of either the project or the reference building to a heat control and an
' auxiliary-energy control, then stack the two PNG files named with that number into one 1260 by
' 1600 page image saved under the temp data folder. The project and reference methods reuse the
' same control instances, so each clears and refills them completely before drawing. Every method
' reports an exception in a message box and returns without rethrowing, so a caller never learns
' that a picture was not produced.
Imports System.Drawing.Imaging

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Warmwasser"

    ''' <summary>
    ''' Copies the plant settings of Warmwasser(Anlagennummer) onto the schematic control and asks
    ''' it for picture number Bildnummer. Unlike the two methods below, it composes no page itself.
    ''' </summary>
    Private Sub Bild_Warmwasser_Uebersicht(ByVal Anlagennummer As Integer, ByVal Bildnummer As Integer)
        Try
            ' Clear runs before any property is set, so values left by an earlier plant cannot mix
            ' with this one.
            Me.Steuerelement_Warmwasser_4701_Grafik1.Clear()
            Me.Steuerelement_Warmwasser_4701_Grafik1.DatenPfad = Modul_Variablen.VB_Version.DatenPfadTemp
            With VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer)
                Me.Steuerelement_Warmwasser_4701_Grafik1.Verteilung_Berechnung = .q_tw_d_verfahren
                Me.Steuerelement_Warmwasser_4701_Grafik1.Verteilung_System = .q_tw_d_system
                Me.Steuerelement_Warmwasser_4701_Grafik1.Verteilung_Zirkulation = .q_tw_d_Zirkulation
                Me.Steuerelement_Warmwasser_4701_Grafik1.Speicherung_Berechnung = .q_tw_s_verfahren
                Me.Steuerelement_Warmwasser_4701_Grafik1.Speicherung_vorhanden = .q_tw_s_kein_Speicher
                Me.Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_Berechnung = .q_tw_g_verfahren
                Me.Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_3 = .q_tw_g_Erzeuger_3
                Me.Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_2 = .q_tw_g_Erzeuger_2
                Me.Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_1 = .q_tw_g_Erzeuger_1
            End With
            ' Aktiv is switched on only after all nine settings are assigned, and Aktualisieren
            ' follows it. The control is therefore refreshed with a complete set of values before
            ' Picture is called.
            Me.Steuerelement_Warmwasser_4701_Grafik1.Aktiv = True
            Me.Steuerelement_Warmwasser_4701_Grafik1.Aktualisieren()
            Me.Steuerelement_Warmwasser_4701_Grafik1.Picture(Bildnummer)

        Catch ex As Exception
            ' Any failure, including one thrown while reading Warmwasser(Anlagennummer), ends the
            ' method here after a message box. No picture is requested after that point.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the project page for plant Anlagennummer. The heat control and the auxiliary-energy
    ''' control are filled from Ergebnisse_Projekt.Q_W and each produces picture Bildnummer. The two
    ''' PNG files carrying that number are then stacked into
    ''' Anlage_Warmwasser_Projekt_&lt;Bildnummer&gt;.Png.
    ''' </summary>
    Private Sub Bild_Warmwasser_Projekt_speichern(ByVal Anlagennummer As Integer, ByVal Bildnummer As Integer)
        Try
            Me.Steuerelement_Warmwasser_4701_Waerme1.Clear()
            Me.Steuerelement_Warmwasser_4701_Waerme1.DatenPfad = Modul_Variablen.VB_Version.DatenPfadTemp
            ' The caption is the only heat-control setting that is a literal rather than a result
            ' value. The reference method sets "Referenzgebäude" here instead.
            Me.Steuerelement_Warmwasser_4701_Waerme1.Bezeichnung = "Projekt"
            ' Each call reads the same Q_W entry. If that lookup throws for this Anlagennummer,
            ' control goes straight to the Catch and no page file is written.
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Anlagennummer)
                Me.Steuerelement_Warmwasser_4701_Waerme1.ANutz = .Nutzflaeche
                Me.Steuerelement_Warmwasser_4701_Waerme1.Q_tw = .q_TW
                Me.Steuerelement_Warmwasser_4701_Waerme1.Q_tw_m2 = .q_TW_m2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_ce = .q_TW_ce
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_d = .q_TW_d
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_s = .q_TW_s
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_Outg = .q_TW_Outg
                Me.Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_1 = .Anteil_TW_g_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_2 = .Anteil_TW_g_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_3 = .Anteil_TW_g_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_1 = .e_TW_g_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_2 = .e_TW_g_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_3 = .e_TW_g_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_1 = .q_TW_E_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_2 = .q_TW_E_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_3 = .q_TW_E_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_1 = .q_TW_fP_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_2 = .q_TW_fP_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_3 = .q_TW_fP_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_1 = .q_TW_P_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_2 = .q_TW_P_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_3 = .q_TW_P_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_1 = .q_TW_fP_Name_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_2 = .q_TW_fP_Name_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_3 = .q_TW_fP_Name_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_h_TW_d = .q_H_TW_d
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_h_TW_s = .q_H_TW_s
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_h_TW = .q_H_TW
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E = .q_TW_E
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P = .q_TW_P
            End With
            ' Aktualisieren comes after the last assignment, so the refresh sees every result
            ' value. Picture then uses Bildnummer, the same number the composing step below puts
            ' into the Waerme file name it loads.
            Me.Steuerelement_Warmwasser_4701_Waerme1.Aktualisieren()
            Me.Steuerelement_Warmwasser_4701_Waerme1.Picture(Bildnummer)

            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Clear()
            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.DatenPfad = Modul_Variablen.VB_Version.DatenPfadTemp
            ' Both offsets are set after Clear on every call, with the same values as in the
            ' reference method. Any value Clear might reset is therefore restored each time.
            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Versatz = -105
            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Versatz_Hoehe = -140

            ' The three Anteil_TW_g shares go to this control as well as to the heat control, so
            ' both parts of the page show the same generator split.
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Anlagennummer)
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_ce_HE = .q_TW_ce_HE
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_d_HE = .q_TW_d_HE
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_s_HE = .q_TW_s_HE
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_1 = .Anteil_TW_g_1
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_2 = .Anteil_TW_g_2
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_3 = .Anteil_TW_g_3
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_1 = .q_TW_g_HE_1
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_2 = .q_TW_g_HE_2
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_3 = .q_TW_g_HE_3
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_E = .q_TW_HE_E
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_fP = .q_TW_HE_fP
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_P = .q_TW_HE_P
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_fP_Name_HE = .q_TW_fP_Name_HE
            End With

            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Aktualisieren()
            ' The number passed here must match the Hilfsenergie file name loaded during
            ' composition, otherwise Bild_laden reads a different or missing picture.
            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Picture(Bildnummer)

            ' The page is 1260 pixels wide and 1600 high, which is exactly the 870-pixel heat band
            ' plus the 730-pixel auxiliary band below it. White is painted first so any
            ' transparent pixels in the source pictures end up white.
            Dim myPict As New PictureBox
            Dim myBitmap As New Bitmap(1260, 1600, Imaging.PixelFormat.Format32bppArgb)
            Dim myGraphic As Graphics = Graphics.FromImage(myBitmap)

            myGraphic.Clear(Color.White)
            myGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            myGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            myGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' DrawImage with a target rectangle scales each loaded picture to that rectangle,
            ' whatever its own size. For Bildnummer 2, the file ..._Waerme_4701_2.png fills rows 0
            ' to 869 and ..._Hilfsenergie_4701_2.png fills rows 870 to 1599.
            myGraphic.DrawImage(Bild_laden(Modul_Variablen.VB_Version.DatenPfadTemp & "\temp\Anlage_Warmwasser_Waerme_4701_" & CStr(Bildnummer) & ".png"), 0, 0, 1260, 870)
            myGraphic.DrawImage(Bild_laden(Modul_Variablen.VB_Version.DatenPfadTemp & "\temp\Anlage_Warmwasser_Hilfsenergie_4701_" & CStr(Bildnummer) & ".png"), 0, 870, 1260, 730)

            ' The PictureBox only carries the bitmap to Bild_speichern and is never shown.
            myPict.Image = myBitmap
            ' The output name uses the unshifted Bildnummer and the prefix
            ' Anlage_Warmwasser_Projekt_. A later call with the same number replaces the earlier
            ' file.
            Bild_speichern(myPict.Image, Modul_Variablen.VB_Version.DatenPfadTemp & "\temp\Anlage_Warmwasser_Projekt_" & Bildnummer & ".Png", ImageFormat.Png)

        Catch ex As Exception
            ' A missing temp picture, a failed load or a failed save all end here. Whatever file
            ' already exists under the output name is left as it was.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as the project method, with three differences: results come from
    ''' Ergebnisse_Referenzgebaeude, the controls draw with Bildnummer + 100, and the page is saved
    ''' as Anlage_Warmwasser_Referenz_&lt;Bildnummer&gt;.Png.
    ''' </summary>
    Private Sub Bild_Warmwasser_Referenz_speichern(ByVal Anlagennummer As Integer, ByVal Bildnummer As Integer)
        Try
            Me.Steuerelement_Warmwasser_4701_Waerme1.Clear()
            Me.Steuerelement_Warmwasser_4701_Waerme1.DatenPfad = Modul_Variablen.VB_Version.DatenPfadTemp
            ' This caption is the only setting that tells the reference picture apart from the
            ' project one.
            Me.Steuerelement_Warmwasser_4701_Waerme1.Bezeichnung = "Referenzgebäude"
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(Anlagennummer)
                Me.Steuerelement_Warmwasser_4701_Waerme1.ANutz = .Nutzflaeche
                Me.Steuerelement_Warmwasser_4701_Waerme1.Q_tw = .q_TW
                Me.Steuerelement_Warmwasser_4701_Waerme1.Q_tw_m2 = .q_TW_m2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_ce = .q_TW_ce
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_d = .q_TW_d
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_s = .q_TW_s
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_Outg = .q_TW_Outg
                Me.Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_1 = .Anteil_TW_g_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_2 = .Anteil_TW_g_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_3 = .Anteil_TW_g_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_1 = .e_TW_g_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_2 = .e_TW_g_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_3 = .e_TW_g_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_1 = .q_TW_E_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_2 = .q_TW_E_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_3 = .q_TW_E_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_1 = .q_TW_fP_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_2 = .q_TW_fP_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_3 = .q_TW_fP_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_1 = .q_TW_P_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_2 = .q_TW_P_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_3 = .q_TW_P_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_1 = .q_TW_fP_Name_1
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_2 = .q_TW_fP_Name_2
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_3 = .q_TW_fP_Name_3
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_h_TW_d = .q_H_TW_d
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_h_TW_s = .q_H_TW_s
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_h_TW = .q_H_TW
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_E = .q_TW_E
                Me.Steuerelement_Warmwasser_4701_Waerme1.q_TW_P = .q_TW_P
            End With
            Me.Steuerelement_Warmwasser_4701_Waerme1.Aktualisieren()
            ' Adding 100 gives the shared controls a separate picture number for the reference
            ' building. For Bildnummer 3, the project method uses 3 and this one uses 103, so
            ' their intermediate files do not overwrite each other. This holds only while project
            ' numbers stay below 100.
            Me.Steuerelement_Warmwasser_4701_Waerme1.Picture(Bildnummer + 100)

            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Clear()
            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.DatenPfad = Modul_Variablen.VB_Version.DatenPfadTemp
            ' The offsets repeat the project method's values, so both pages place the
            ' auxiliary-energy content the same way.
            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Versatz = -105
            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Versatz_Hoehe = -140

            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(Anlagennummer)
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_ce_HE = .q_TW_ce_HE
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_d_HE = .q_TW_d_HE
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_s_HE = .q_TW_s_HE
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_1 = .Anteil_TW_g_1
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_2 = .Anteil_TW_g_2
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_3 = .Anteil_TW_g_3
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_1 = .q_TW_g_HE_1
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_2 = .q_TW_g_HE_2
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_3 = .q_TW_g_HE_3
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_E = .q_TW_HE_E
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_fP = .q_TW_HE_fP
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_P = .q_TW_HE_P
                Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_fP_Name_HE = .q_TW_fP_Name_HE
            End With

            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Aktualisieren()
            ' This call must use the same shifted number as the Hilfsenergie file loaded below.
            Me.Steuerelement_Warmwasser_4701_Hilfsenergie1.Picture(Bildnummer + 100)

            Dim myPict As New PictureBox
            Dim myBitmap As New Bitmap(1260, 1600, Imaging.PixelFormat.Format32bppArgb)
            Dim myGraphic As Graphics = Graphics.FromImage(myBitmap)

            myGraphic.Clear(Color.White)
            myGraphic.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            myGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            myGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' The loaded file names add the same 100 as the Picture calls. For Bildnummer 3, both
            ' reads use the suffix 103.
            myGraphic.DrawImage(Bild_laden(Modul_Variablen.VB_Version.DatenPfadTemp & "\temp\Anlage_Warmwasser_Waerme_4701_" & CStr(Bildnummer + 100) & ".png"), 0, 0, 1260, 870)
            myGraphic.DrawImage(Bild_laden(Modul_Variablen.VB_Version.DatenPfadTemp & "\temp\Anlage_Warmwasser_Hilfsenergie_4701_" & CStr(Bildnummer + 100) & ".png"), 0, 870, 1260, 730)

            myPict.Image = myBitmap
            ' The saved page takes the unshifted number: for Bildnummer 3 the file is
            ' Anlage_Warmwasser_Referenz_3.Png. The Referenz prefix keeps it apart from the
            ' project page with the same number.
            Bild_speichern(myPict.Image, Modul_Variablen.VB_Version.DatenPfadTemp & "\temp\Anlage_Warmwasser_Referenz_" & Bildnummer & ".Png", ImageFormat.Png)

        Catch ex As Exception
            ' As in the project method, an error is shown in a message box and the method returns,
            ' leaving no new reference page.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
