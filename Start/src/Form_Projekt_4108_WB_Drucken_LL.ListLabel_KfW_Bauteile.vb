' Registers building-evaluation results and two rendered images as variables on the report
' component ListLabel_SE, so a print template can show them. ListLabel_KfW_anmelden advances the
' shared image counter, has Bild_KfW_speichern render the rating graphic under that number, then
' adds flags, labels, energy values and the loaded image. ListLabel_Bauteile_anmelden fills a bar
' chart with one value per component, renders it under the current counter, and loads that file
' too. Both methods rely on VB_Version.Bildnummer and VB_Version.DatenPfadTemp, which must agree
' between the code that writes each image and the code that reads it back.
Imports combit.Reporting
Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "KfW"
    Private Sub ListLabel_KfW_anmelden()

        Try
            ' The counter is raised before saving so this call gets a new number: with Bildnummer
            ' at 4, the graphic is saved as number 5 and KfW_5.png is loaded further down.
            VB_Version.Bildnummer += 1
            Bild_KfW_speichern(CInt(VB_Version.Bildnummer))

            With Me.ListLabel_SE
                'Ergebnisse
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung_Typ
                    ' Values 1 and 2 set the flag and 0 clears it. Any other value adds no Aktiv
                    ' variable at all, so a template that reads it must cope with it being absent.
                    Case 1, 2
                        .Variables.Add("Ergebnisse.KfW.Aktiv", True)
                    Case 0
                        .Variables.Add("Ergebnisse.KfW.Aktiv", False)
                End Select
                ' Numbers 0 to 5 pick the KfW labels 0 to 5, and numbers 6 to 10 pick the BEG WB
                ' labels shifted down by six (for example 8 gives BEG_WB label 2). Any other
                ' number gives an empty string, so this variable always exists.
                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen
                    Case 0
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_0))
                    Case 1
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_1))
                    Case 2
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_2))
                    Case 3
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_3))
                    Case 4
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_4))
                    Case 5
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_KfW_Foerderbedingungen_5))
                    Case 6
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_0))
                    Case 7
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_1))
                    Case 8
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_2))
                    Case 9
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_3))
                    Case 10
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_4))
                    Case Else
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", "")
                End Select
                ' The raw number is added next to the label so templates can branch on the number
                ' itself, not on localized text.
                .Variables.Add("Ergebnisse.KfW.Foerderbedingungen_Nummer", VB_Allgemein.Wohnbau.Foerderbedingungen)
                ' Each of these Boolean selects passes the flag through unchanged; True and False
                ' are the only cases, so every class flag is always registered.
                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen_EE_Klasse
                    Case False
                        .Variables.Add("Ergebnisse.KfW.EE_Klasse.Aktiv", False)
                    Case True
                        .Variables.Add("Ergebnisse.KfW.EE_Klasse.Aktiv", True)
                End Select
                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen_NH_Klasse
                    Case False
                        .Variables.Add("Ergebnisse.KfW.NH_Klasse.Aktiv", False)
                    Case True
                        .Variables.Add("Ergebnisse.KfW.NH_Klasse.Aktiv", True)
                End Select
                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen_Plus_Klasse
                    Case False
                        .Variables.Add("Ergebnisse.KfW.Plus_Klasse.Aktiv", False)
                    Case True
                        .Variables.Add("Ergebnisse.KfW.Plus_Klasse.Aktiv", True)
                End Select
                ' The "vorh" and "zul" pairs are the same fields that Bild_KfW_speichern hands to
                ' the graphic, so the numbers printed here match the picture.
                .Variables.Add("Ergebnisse.KfW.Q_p_vorh", VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr)
                .Variables.Add("Ergebnisse.KfW.Q_p_zul", VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr)
                .Variables.Add("Ergebnisse.KfW.Q_p_Text", VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text)
                .Variables.Add("Ergebnisse.KfW.Q_p_Prozent", VB_Allgemein.Bewertung.KfW.Q_p_Prozent)

                .Variables.Add("Ergebnisse.KfW.HT_vorh", VB_Allgemein.Bewertung.KfW.HT_vorh)
                .Variables.Add("Ergebnisse.KfW.HT_zul", VB_Allgemein.Bewertung.KfW.HT_zul)
                .Variables.Add("Ergebnisse.KfW.HT_Text", VB_Allgemein.Bewertung.KfW.HT_Bewertung_Text)
                .Variables.Add("Ergebnisse.KfW.HT_Prozent", VB_Allgemein.Bewertung.KfW.HT_Prozent)

                'Grafik Uebersicht
                .Variables.Add("Ergebnisse.KfW.Bewertung", VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text)
                ' This path must match the file that Bild_KfW_speichern asked the graphic control
                ' to write: DatenPfadTemp, name KfW and the current Bildnummer, in a temp
                ' subfolder. If the naming changes in either place, the image will not be found.
                .Variables.Add("Ergebnisse.KfW.Uebersicht", Bild_laden(VB_Version.DatenPfadTemp & "\temp\KfW_" & VB_Version.Bildnummer & ".png"))

                '****************************************************************************
                '  EE-Klasse
                '****************************************************************************
                .Variables.Add("Ergebnisse.EE_Klasse.Q_outg_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr)
                ' The yearly amounts of each renewable source listed below are followed by their
                ' percentage shares, one variable per source.
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Solarthermie_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Geothermie_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Umweltwaerme_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Abwaermeabwasser_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Verfeuerungfesterbiomasse_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Verfeuerunggasfoermigebiomasse_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Fernwaerme_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Jahr)

                .Variables.Add("Ergebnisse.EE_Klasse.Q_Solarthermie_Prozent", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Prozent)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Geothermie_Prozent", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Prozent)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Umweltwaerme_Prozent", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Prozent)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Abwaermeabwasser_Prozent", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Prozent)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Verfeuerungfesterbiomasse_Prozent", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_FesteBiomasse_Prozent)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Verfeuerunggasfoermigebiomasse_Prozent", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_GasfoermigeBiomasse_Prozent)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Fernwaerme_Prozent", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Fernwaerme_Prozent)

                ' Separates the value before the PV deduction from the PV electricity part, in
                ' absolute and percentage form.
                .Variables.Add("Ergebnisse.EE_Klasse.Q_p_vorh_ohne_PV_Abzug_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_p_Strom_fuer_PV_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_p_Strom_fuer_PV_Prozent", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent)
            End With

        Catch ex As Exception
            ' Variables added before the failure stay registered and later ones are missing; the
            ' error only appears in a message box.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Configures the KfW graphic control with the current rating values and has it write the image
    ''' under the given number.
    ''' </summary>
    Private Sub Bild_KfW_speichern(ByVal Bildnummer As Integer)
        Try
            With Me.Grafik_KfW_WB_4108
                ' Clear resets the control first so values from an earlier print run do not carry
                ' into this image.
                .Clear()
                .DatenPfad = VB_Version.DatenPfadTemp
                .Bildname = "KfW"
                With Grafik_KfW_WB_4108
                    ' Art uses Anlass_der_Berechnung, while the Aktiv flag in
                    ' ListLabel_KfW_anmelden uses Anlass_der_Berechnung_Typ; these are two
                    ' different fields.
                    .Art = CInt(VB_Allgemein.Wohnbau.Anlass_der_Berechnung)
                    .EnEV = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
                    .Wert_PE_vorh = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
                    .Wert_PE_zul = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
                    .Wert_HT_vorh = VB_Allgemein.Bewertung.KfW.HT_vorh
                    .Wert_HT_zul = VB_Allgemein.Bewertung.KfW.HT_zul
                    ' Grafik_Aktualisieren must run after all values are set and before Picture,
                    ' or the saved image would show stale values.
                    .Grafik_Aktualisieren()
                End With
                ' Writes the picture for this number; ListLabel_KfW_anmelden then loads it from
                ' the path it builds.
                .Picture(Bildnummer)
            End With
        Catch ex As Exception
            ' After an error here, ListLabel_KfW_anmelden still goes on and tries to load an image
            ' that may not have been written.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region
#Region "Bauteile"
    Private Sub ListLabel_Bauteile_anmelden()
        Try

            With Me.ListLabel_SE
                ' Slots 1 to 9 of the bar chart receive the FXUA value of one component group
                ' each, in a fixed order the template relies on.
                Chart_Balken_Bauteile1.Bauteil_1_Wert = VB_Allgemein.BauteilErgebnisse.Wand.FXUA
                Chart_Balken_Bauteile1.Bauteil_2_Wert = VB_Allgemein.BauteilErgebnisse.Fenster.FXUA
                Chart_Balken_Bauteile1.Bauteil_3_Wert = VB_Allgemein.BauteilErgebnisse.Sohle.FXUA
                Chart_Balken_Bauteile1.Bauteil_4_Wert = VB_Allgemein.BauteilErgebnisse.Decke.FXUA
                Chart_Balken_Bauteile1.Bauteil_5_Wert = VB_Allgemein.BauteilErgebnisse.Dach.FXUA

                Chart_Balken_Bauteile1.Bauteil_6_Wert = VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA

                Chart_Balken_Bauteile1.Bauteil_7_Wert = VB_Allgemein.BauteilErgebnisse.Abseite.FXUA
                Chart_Balken_Bauteile1.Bauteil_8_Wert = VB_Allgemein.BauteilErgebnisse.Keller.FXUA
                Chart_Balken_Bauteile1.Bauteil_9_Wert = VB_Allgemein.BauteilErgebnisse.TWD.FXUA
                With VB_Version
                    ' Typ 6 hides slot 9 and Typ 7 shows it. Any other Typ leaves the slot's
                    ' previous visibility unchanged.
                    Select Case .Typ

                        Case 6
                            Chart_Balken_Bauteile1.Bauteil_9_Aktiv = False
                        Case 7
                            Chart_Balken_Bauteile1.Bauteil_9_Aktiv = True
                    End Select
                End With
                ' The on-screen size and the print size are both set to 900 by 250, so the saved
                ' image has the same proportions as the chart.
                Chart_Balken_Bauteile1.Width = 900
                Chart_Balken_Bauteile1.Height = 250

                ' The current Bildnummer is reused without being raised, so this file can share a
                ' number with the KfW image. The different file prefix keeps the two apart.
                Chart_Balken_Bauteile1.Drucknummer = CInt(VB_Version.Bildnummer)
                Chart_Balken_Bauteile1.DatenPfad = VB_Version.DatenPfadTemp
                Chart_Balken_Bauteile1.Druckbreite = 900
                Chart_Balken_Bauteile1.Druckhoehe = 250
                ' Chart_erstellen has to come after all slot values and paths are set, because the
                ' file loaded on the next line is written from them.
                Chart_Balken_Bauteile1.Chart_erstellen()
                .Variables.Add("Ergebnisse.Bilder.Bauteiluebersicht", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Bauteiluebersicht_" & VB_Version.Bildnummer & ".png"))

            End With
        Catch ex As Exception
            ' As in the KfW method, a failure leaves the chart image variable unregistered and
            ' only shows the message.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
