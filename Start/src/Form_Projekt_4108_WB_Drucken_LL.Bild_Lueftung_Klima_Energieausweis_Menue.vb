' Renders the reference building's ventilation charts into one combined PNG, registers climate,
' summer heat protection and energy certificate data as variables on ListLabel_SE, and wires menu
' items to template design and export. Each rendering step follows the same order: reset a chart
' control, point DatenPfad at VB_Version.DatenPfadTemp, copy values, call Aktualisieren, then
' Picture with a number. A PNG whose name carries that same number is then read back from the temp
' folder with Bild_laden, so the number given to Picture must match the one used when loading. The
' menu handlers set Design to True and pass a template path to Design_4108,
' Design_Inhaltsverzeichnis_4108 or Export_4108.
Imports DLL_Structure.Class_Structure
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports DLL_Structure.Class_Konstanten

Imports combit

Imports Steuerelement_Grafik_EPass
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win


Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Bilddatei Lüftung Referenzgebäude"
    ''' <summary>
    ''' Builds the ventilation image for one reference-building plant by rendering a heat chart and
    ''' an auxiliary-energy chart, then stacking them. The part charts use Bildnummer + 100 and the
    ''' composite uses plain Bildnummer. For example, Bildnummer 3 reads
    ''' Anlage_Lueftung_Waerme_4701_103.png and Anlage_Lueftung_Hilfsenergie_4701_103.png and writes
    ''' Anlage_Lueftung_Referenz_3.Png. If Anlagennummer is outside Q_V, the exception is caught, a
    ''' message box is shown, and no composite is written.
    ''' </summary>
    Private Sub Bild_Lueftung_Referenz_speichern(Anlagennummer As Integer, Bildnummer As Integer)
        Try
            ' Clear has to come before the property assignments below, because calling it
            ' afterwards would reset the values just assigned.
            Steuerelement_Lueftung_4701_Waerme1.Clear()
            Steuerelement_Lueftung_4701_Waerme1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Lueftung_4701_Waerme1.Bezeichnung = "Referenzgebäude"

            ' Reads the reference building's result record for this plant. The auxiliary-energy
            ' block below reads the same record again.
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_V(Anlagennummer)
                Steuerelement_Lueftung_4701_Waerme1.ANutz = .Nutzflaeche

                Steuerelement_Lueftung_4701_Waerme1.FGT = .FGT
                Steuerelement_Lueftung_4701_Waerme1.nA = .nA
                Steuerelement_Lueftung_4701_Waerme1.fG = .fG
                Steuerelement_Lueftung_4701_Waerme1.q_L_g_WRG = .q_L_g_WRG
                Steuerelement_Lueftung_4701_Waerme1.q_L_g_WP = .q_L_g_WP
                Steuerelement_Lueftung_4701_Waerme1.q_L_g_HR = .q_L_g_HR
                Steuerelement_Lueftung_4701_Waerme1.q_L_d = .q_L_d
                Steuerelement_Lueftung_4701_Waerme1.q_L_ce = .q_L_ce
                Steuerelement_Lueftung_4701_Waerme1.q_h_n = .q_h_n
                Steuerelement_Lueftung_4701_Waerme1.q_h_L = .q_H_L
                Steuerelement_Lueftung_4701_Waerme1.e_L_g_WRG = .e_L_g_WRG
                Steuerelement_Lueftung_4701_Waerme1.e_L_g_WP = .e_L_g_WP
                Steuerelement_Lueftung_4701_Waerme1.e_L_g_HR = .e_L_g_HR
                Steuerelement_Lueftung_4701_Waerme1.q_L_E_WP = .q_L_E_WP
                Steuerelement_Lueftung_4701_Waerme1.q_L_E_HR = .q_L_E_HR
                Steuerelement_Lueftung_4701_Waerme1.q_L_E = .q_L_E
                Steuerelement_Lueftung_4701_Waerme1.q_L_g_fP_WP = .q_L_g_fP_WP
                Steuerelement_Lueftung_4701_Waerme1.q_L_g_fP_HR = .q_L_g_fP_HR
                Steuerelement_Lueftung_4701_Waerme1.q_L_P_WP = .q_L_P_WP
                Steuerelement_Lueftung_4701_Waerme1.q_L_P_HR = .q_L_P_HR
                Steuerelement_Lueftung_4701_Waerme1.q_L_P = .q_L_P
                Steuerelement_Lueftung_4701_Waerme1.q_L_fP_Name_WP = .q_L_fP_Name_WP
                Steuerelement_Lueftung_4701_Waerme1.q_L_fP_Name_HR = .q_L_fP_Name_HR
            End With

            ' Aktualisieren runs only after every input property is set, and Picture follows it so
            ' the written image reflects these values.
            Steuerelement_Lueftung_4701_Waerme1.Aktualisieren()
            ' The number passed here, Bildnummer + 100, must match the one in the heat-chart file
            ' name loaded further down.
            Steuerelement_Lueftung_4701_Waerme1.Picture(Bildnummer + 100)

            'Anlage Hilfsenergie
            Steuerelement_Lueftung_4701_Hilfsenergie1.Clear()
            Steuerelement_Lueftung_4701_Hilfsenergie1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Lueftung_4701_Hilfsenergie1.Versatz = -230
            Steuerelement_Lueftung_4701_Hilfsenergie1.Versatz_Hoehe = -230
            With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_V(Anlagennummer)
                Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_WRG = .q_L_g_HE_WRG
                Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_WP = .q_L_g_HE_WP
                Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_HR = .q_L_g_HE_HR
                Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_d_HE = .q_L_d_HE
                Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_ce_HE = .q_L_ce_HE
                Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_E = .q_L_HE_E
                Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_fP = .q_L_HE_fP
                Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_P = .q_L_HE_P
                Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_fP_Name_HE = .q_L_fP_Name_HE
            End With

            Steuerelement_Lueftung_4701_Hilfsenergie1.Aktualisieren()
            ' Uses the same Bildnummer + 100 as the heat chart, so both part images share one
            ' number and differ only by their file prefix.
            Steuerelement_Lueftung_4701_Hilfsenergie1.Picture(Bildnummer + 100)

            Dim PB As New PictureBox
            ' The canvas height of 1520 is the sum of the two stacked part heights, 870 for the
            ' heat chart and 650 for the auxiliary-energy chart. Both parts are 1260 wide.
            Dim BIL As New Bitmap(1260, 1520, Imaging.PixelFormat.Format32bppArgb)
            Dim grafik As Graphics = Graphics.FromImage(BIL)

            ' A new Format32bppArgb bitmap starts fully transparent. Filling it with white gives
            ' the saved PNG an opaque background beneath any transparent pixels of the drawn
            ' charts.
            grafik.Clear(Color.White)
            grafik.CompositingQuality = CompositingQuality.HighQuality
            grafik.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            grafik.SmoothingMode = SmoothingMode.HighQuality
            ' Scales the heat chart into the top band, from y = 0 to 870.
            grafik.DrawImage(Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Lueftung_Waerme_4701_" & Bildnummer + 100 & ".png"), 0, 0, 1260, 870)
            ' Scales the auxiliary-energy chart into the band from y = 870 to 1520, directly below
            ' the heat chart.
            grafik.DrawImage(Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Lueftung_Hilfsenergie_4701_" & Bildnummer + 100 & ".png"), 0, 870, 1260, 650)

            ' The PictureBox only carries the bitmap to Bild_speichern. PB.Image is the same BIL
            ' drawn above.
            PB.Image = BIL
            Bild_speichern(PB.Image, VB_Version.DatenPfadTemp & "\temp\Anlage_Lueftung_Referenz_" & Bildnummer & ".Png", ImageFormat.Png)



        Catch ex As Exception
            ' Any failure, such as a missing part PNG, ends the method here with the message and
            ' stack trace shown, and nothing further is saved.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub
#End Region

#Region "Klimadaten"
    ''' <summary>
    ''' Registers three climate values for the report, taken only from the first entry Klima(0). If
    ''' that entry cannot be read, the first Add already fails, so no climate variable is registered
    ''' and a message box is shown instead.
    ''' </summary>
    Private Sub ListLabel_Klima_anmelden()
        Try
            With ListLabel_SE
                .Variables.Add("Klima.Bezeichnung", VB_Allgemein.Wohnbau.Klima(0).Bezeichnung)
                .Variables.Add("Klima.Gekuelte_Flaeche", VB_Allgemein.Wohnbau.Klima(0).Gekuehlte_Nutzflaeche)
                .Variables.Add("Klima.Art", VB_Allgemein.Wohnbau.Klima(0).Klimaanlage_Art)
            End With
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub
#End Region

#Region "Sommerlicher Wärmeschutz"
    ''' <summary>
    ''' Registers the summer heat protection region label, its characteristic value and a map image.
    ''' Klimaregion 0, 1 and 2 select the localized labels for regions A, B and C through MySprache.
    ''' Any other value adds no Region variable at all, while Region_Wert and the map are still
    ''' registered.
    ''' </summary>
    Private Sub ListLabel_Sommerlicher_Waermeschutz_anmelden()
        Try
            With ListLabel_SE
                Select Case VB_Sommerlicher_Waermeschutz.Klimaregion
                    Case 0
                        .Variables.Add("SommerlicherWaermeschutz.Region", MySprache(My.Settings.Beschriftung_Region_A))
                    Case 1
                        .Variables.Add("SommerlicherWaermeschutz.Region", MySprache(My.Settings.Beschriftung_Region_B))
                    Case 2
                        .Variables.Add("SommerlicherWaermeschutz.Region", MySprache(My.Settings.Beschriftung_Region_C))
                End Select
                .Variables.Add("SommerlicherWaermeschutz.Region_Wert", VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Wert)

                ' The map is passed as an image object from the project resources, not as a file
                ' path.
                .Variables.Add("SommerlicherWaermeschutz.Grafik.Karte", My.Resources.Deutschlandkarte)


            End With

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub
#End Region

#Region "Energieausweis"
    ''' <summary>
    ''' Renders the five energy certificate pages, each through a new page control, and then
    ''' registers the written PNGs as report variables. Picture receives the folder, a base name and
    ''' VB_Version.Bildnummer. The file loaded afterwards is the base name, an underscore and that
    ''' number, so Bildnummer 7 gives Energieausweis_Seite_3_7.png. An exception on any page skips
    ''' the remaining pages and all variable registration.
    ''' </summary>
    Private Sub ListLabel_Energieausweis_anmelden()
        Try
            Dim Seite_1 As New Steuerelement_WB2020_Seite_1
            With Seite_1
                .Clear()
                .DatenPfad = VB_Version.DatenPfadTemp

                ' Page 1 gets fixed values 50 and 100 through EPASS_Zahl_1 and EPASS_Zahl_2, not
                ' values from project data.
                .EPASS_Zahl_1 = 50
                .EPASS_Zahl_2 = 100
                .Aktualisieren()
                .Picture(VB_Version.DatenPfadTemp & "\temp\", "Energieausweis_Seite_1", VB_Version.Bildnummer)

            End With

            Dim Seite_2 As New Steuerelement_WB2020_Seite_2
            With Seite_2
                .Clear()
                .DatenPfad = VB_Version.DatenPfadTemp

                ' Only page 2 receives the picture number as a property, converted with CInt. A
                ' Bildnummer that CInt cannot convert throws here, before page 2 is drawn.
                .Bildnummer = CInt(VB_Version.Bildnummer)
                ' Page 2 takes the same fixed pair 50 and 100, but through EPASS_Zahl_0 and
                ' EPASS_Zahl_1.
                .EPASS_Zahl_0 = 50
                .EPASS_Zahl_1 = 100
                .Aktualisieren()
                .Picture(VB_Version.DatenPfadTemp & "\temp\", "Energieausweis_Seite_2", VB_Version.Bildnummer)

            End With

            ' Pages 3 to 5 get only the data path before rendering, with no further inputs set
            ' here.
            Dim Seite_3 As New Steuerelement_WB2020_Seite_3
            With Seite_3
                .Clear()
                .DatenPfad = VB_Version.DatenPfadTemp

                .Aktualisieren()
                .Picture(VB_Version.DatenPfadTemp & "\temp\", "Energieausweis_Seite_3", VB_Version.Bildnummer)

            End With

            Dim Seite_4 As New Steuerelement_WB2020_Seite_4
            With Seite_4
                .Clear()
                .DatenPfad = VB_Version.DatenPfadTemp

                .Aktualisieren()
                .Picture(VB_Version.DatenPfadTemp & "\temp\", "Energieausweis_Seite_4", VB_Version.Bildnummer)

            End With

            Dim Seite_5 As New Steuerelement_WB2020_Seite_5
            With Seite_5
                .Clear()
                .DatenPfad = VB_Version.DatenPfadTemp

                .Aktualisieren()
                .Picture(VB_Version.DatenPfadTemp & "\temp\", "Energieausweis_Seite_5", VB_Version.Bildnummer)

            End With


            ' Registration comes after all five Picture calls because each Bild_laden reads the
            ' file named by the matching Picture call above.
            With ListLabel_SE
                .Variables.Add("Ergebnisse.Bilder.Energieausweis_Seite_1", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Energieausweis_Seite_1_" & VB_Version.Bildnummer & ".png"))
                .Variables.Add("Ergebnisse.Bilder.Energieausweis_Seite_2", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Energieausweis_Seite_2_" & VB_Version.Bildnummer & ".png"))
                .Variables.Add("Ergebnisse.Bilder.Energieausweis_Seite_3", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Energieausweis_Seite_3_" & VB_Version.Bildnummer & ".png"))
                .Variables.Add("Ergebnisse.Bilder.Energieausweis_Seite_4", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Energieausweis_Seite_4_" & VB_Version.Bildnummer & ".png"))
                .Variables.Add("Ergebnisse.Bilder.Energieausweis_Seite_5", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Energieausweis_Seite_5_" & VB_Version.Bildnummer & ".png"))
            End With


        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub
#End Region


#Region "Dialog NachweisseverzeichnisLabel"

    ''' <summary>
    ''' Each Vorlage handler sets Design to True before opening the designer, then passes the full
    ''' path of one .lst template under DatenPfadVorlagen\Vorlagen.
    ''' </summary>
    Private Sub Menu_Vorlage_Kopf_Fusszeile_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Kopf_Fusszeile_0.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Kopf_Fusszeile.lst")
    End Sub

    Private Sub Menu_Vorlage_Kopf_Fusszeile_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Kopf_Fusszeile_1.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Kopf_Fusszeile_1.lst")
    End Sub

    Private Sub Menu_Vorlage_Kopf_Fusszeile_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Kopf_Fusszeile_2.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Kopf_Fusszeile_2.lst")
    End Sub

    Private Sub Menu_Vorlage_Deckblatt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Deckblatt.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Deckblatt.lst")
    End Sub

    ''' <summary>
    ''' Export handlers also set Design to True. They pass the template, an export name, and a
    ''' semicolon-separated list of allowed targets: RTF, PDF, XLS, XPS and JPEG picture.
    ''' </summary>
    Private Sub Menu_Export_Deckblatt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Deckblatt.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Deckblatt.lst", "Deckblatt", "RTF;PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Inhaltsverzeichnis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Inhaltsverzeichnis.Click
        Design = True
        ' The table of contents template goes through Design_Inhaltsverzeichnis_4108 instead of
        ' Design_4108.
        Design_Inhaltsverzeichnis_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Inhaltsverzeichnis.lst")
    End Sub

    Private Sub Menu_Vorlage_Vorbemerkung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Vorbemerkung.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Vorbemerkung.lst")
    End Sub

    Private Sub Menu_Export_Vorbemerkung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Vorbemerkung.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Vorbemerkung.lst", "Vorbemerkung", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Projektdaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Projektdaten.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Projektdaten.lst")
    End Sub

    Private Sub Menu_Export_Projektdaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Projektdaten.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Projektdaten.lst", "Projektdaten", "RTF;PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    ''' <summary>
    ''' The Ergebnisse template is opened here, and the Anbau variant in the next handler uses its
    ''' own template file.
    ''' </summary>
    Private Sub Menu_Vorlage_Ergebnisse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Ergebnisse.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Ergebnisse.lst")
    End Sub

    Private Sub Menu_Vorlage_Ergebnisse_Anbau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Ergebnisse_Anbau.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Ergebnisse_Anbau.lst")
    End Sub

    Private Sub Menu_Export_Ergebnisse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Ergebnisse.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Ergebnisse.lst", "Ergebnisse", "RTF;PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Auswertung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Auswertung.Click
        Design = True
        ' The Auswertung menu item opens the Ergebnisgrafiken template. Its export below uses the
        ' same template under the name Auswertungen.
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Ergebnisgrafiken.lst")
    End Sub

    Private Sub Menu_Export_Auswertung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Auswertung.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Ergebnisgrafiken.lst", "Auswertungen", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Strom_P5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Strom_P5.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Strom_P5.lst")
    End Sub

    Private Sub Menu_Export_Strom_P5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Strom_P5.Click
        Design = True
        ' Exports the Strom_P5 template under the export name EEWaermG, the same name that
        ' Menu_Export_EEWaermG_Click passes for its own template.
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Strom_P5.lst", "EEWaermG", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_EEWärmG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_EEWärmG.Click
        Design = True
        ' The EEWärmG menu item opens the file Vorlage_4108_EEWarmeG.lst. The export handler below
        ' passes this same file.
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_EEWarmeG.lst")
    End Sub

    Private Sub Menu_Export_EEWaermG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_EEWaermG.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_EEWarmeG.lst", "EEWaermG", "RTF;PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Bauteile_Uebersicht_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Bauteile_Uebersicht.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteile_Uebersicht.lst")
    End Sub

    Private Sub Menu_Export_BauteileUebersicht_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_BauteileUebersicht.Click
        Design = True
        ' The export name Bauteile_Uebersicht matches the template's base name.
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteile_Uebersicht.lst", "Bauteile_Uebersicht", "RTF;PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Bauteile_Detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Bauteile_Detail.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteile_Detail.lst")
    End Sub

    Private Sub Menu_Export_BauteileDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_BauteileDetail.Click
        Design = True
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteile_Detail.lst", "Bauteile_Detail", "RTF;PDF;XLS;XPS;PICTURE_JPEG")

    End Sub

    Private Sub Menu_Vorlage_Bauteile_Mindestwaermeschutz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Bauteile_Mindestwaermeschutz.Click
        Design = True
        Design_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteile_Mindestwaermeschutz.lst")
    End Sub

    Private Sub Menu_Export_Bauteile_Mindestwaermeschutz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Bauteile_Mindestwaermeschutz.Click
        Design = True
        ' Exports the Mindestwaermeschutz template under the export name Bauteile_Detail, the same
        ' name that the component detail export passes.
        Export_4108(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Bauteile_Mindestwaermeschutz.lst", "Bauteile_Detail", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub


#End Region

End Class
