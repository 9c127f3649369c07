' Registers List & Label report variables for the funding check, the result charts and the
' building-component overview on the shared ListLabel object. Each of the three registration
' methods adds values from VB_Allgemein under "Ergebnisse.*" names, so those results must be
' computed before any of them is called. Pictures are drawn by a control, then loaded from
' DatenPfadTemp\temp under a name built from a prefix and VB_Version.Bildnummer, so the number
' given to the drawing call and the number in the loaded path must agree. Any exception is shown
' in a message box and ends that method early; variables added before the failure are not removed.
Imports combit.Reporting
Imports Infragistics.Win
Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form


#Region "KFW Nachweis"

    ''' <summary>
    '''Festlegung der Werte für die Listenerstellung Listlabel
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ListLabel_KfW_anmelden()
        ' A failure anywhere below skips all later variables of this method, so the report may
        ' then lack some "Ergebnisse.KfW" names.
        Try

            With ListLabel

                VB_Version.Bildnummer = VB_Version.Bildnummer + 1

                'erstellen Grafik
                '-----------------------------------
                Bild_KfW_speichern(CInt(VB_Version.Bildnummer))

                ' Types 1 and 2 both mark the check as active. Any other type registers no
                ' "Ergebnisse.KfW.Aktiv" at all, so the report must cope with a missing variable.
                Select Case VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung_Typ

                    Case 0
                        .Variables.Add("Ergebnisse.KfW.Aktiv", False)
                    Case 1
                        .Variables.Add("Ergebnisse.KfW.Aktiv", True)
                    Case 2
                        .Variables.Add("Ergebnisse.KfW.Aktiv", True)
                End Select

                'Einzelne Variable uebergeben
                '----------------------------------------

                Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen

                    ' Values 0 to 5 choose the KfW captions and 6 to 11 the BEG captions, each
                    ' passed through MySprache for the current language. Anything outside 0 to 11
                    ' takes Case Else, so the variable is always registered.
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

                        'BEG Foerderbedingungen
                    Case 6
                        ' The BEG caption suffix is the value minus 6; e.g. value 9 selects
                        ' Beschriftung_BEG_WB_Foerderbedingungen_3.
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_0))
                    Case 7
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_1))
                    Case 8
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_2))
                    Case 9
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_3))
                    Case 10
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_4))
                    Case 11
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", MySprache(My.Settings.Beschriftung_BEG_WB_Foerderbedingungen_5))


                    Case Else
                        ' An empty caption keeps the variable defined for unknown values, so
                        ' report expressions that use it do not fail.
                        .Variables.Add("Ergebnisse.KfW.Foerderbedingungen", "")
                End Select

                ' The raw number is registered as well, so the report can branch on it without
                ' depending on the language-specific caption text.
                .Variables.Add("Ergebnisse.KfW.Foerderbedingungen_Nummer", VB_Allgemein.Wohnbau_18599.Foerderbedingungen)
                ' These selects only mirror each Boolean flag. For a Boolean, exactly one of the
                ' False and True branches runs, so every class flag is always registered.
                Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen_KFN_Klasse
                    Case False
                        .Variables.Add("Ergebnisse.KfW.KFN_Klasse.Aktiv", False)
                    Case True
                        .Variables.Add("Ergebnisse.KfW.KFN_Klasse.Aktiv", True)
                End Select

                Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen_KNN_Klasse
                    Case False
                        .Variables.Add("Ergebnisse.KfW.KNN_Klasse.Aktiv", False)
                    Case True
                        .Variables.Add("Ergebnisse.KfW.KNN_Klasse.Aktiv", True)
                End Select

                Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen_EE_Klasse
                    Case False
                        .Variables.Add("Ergebnisse.KfW.EE_Klasse.Aktiv", False)
                    Case True
                        .Variables.Add("Ergebnisse.KfW.EE_Klasse.Aktiv", True)
                End Select

                Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen_NH_Klasse
                    Case False
                        .Variables.Add("Ergebnisse.KfW.NH_Klasse.Aktiv", False)
                    Case True
                        .Variables.Add("Ergebnisse.KfW.NH_Klasse.Aktiv", True)
                End Select

                Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen_Plus_Klasse
                    Case False
                        .Variables.Add("Ergebnisse.KfW.Plus_Klasse.Aktiv", False)
                    Case True
                        .Variables.Add("Ergebnisse.KfW.Plus_Klasse.Aktiv", True)
                End Select

                Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen_WPB_Klasse
                    Case False
                        .Variables.Add("Ergebnisse.KfW.WPB_Klasse.Aktiv", False)
                    Case True
                        .Variables.Add("Ergebnisse.KfW.WPB_Klasse.Aktiv", True)
                End Select
                ' Q_p_Text and Bewertung both receive Gesamt_Bewertung_Text, so the two report
                ' names always show the same text.
                .Variables.Add("Ergebnisse.KfW.Q_p_Text", VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text)
                .Variables.Add("Ergebnisse.KfW.Bewertung", VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text)
                ' These are the same values that Bild_KfW_speichern fed to the graphic at the
                ' start, so the printed figures and the drawn picture agree.
                .Variables.Add("Ergebnisse.KfW.Q_p_vorh", VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr)
                .Variables.Add("Ergebnisse.KfW.Q_p_zul", VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr)
                .Variables.Add("Ergebnisse.KfW.Q_p_Prozent", VB_Allgemein.Bewertung.KfW.Q_p_Prozent)

                .Variables.Add("Ergebnisse.KfW.HT_vorh", VB_Allgemein.Bewertung.KfW.HT_vorh)
                .Variables.Add("Ergebnisse.KfW.HT_zul", VB_Allgemein.Bewertung.KfW.HT_zul)
                .Variables.Add("Ergebnisse.KfW.HT_Text", VB_Allgemein.Bewertung.KfW.HT_Bewertung_Text)
                .Variables.Add("Ergebnisse.KfW.HT_Prozent", VB_Allgemein.Bewertung.KfW.HT_Prozent)


                ' With DatenPfadTemp "D:\x" and Bildnummer 5 the path is "D:\x\temp\KfW_5.png".
                ' This matches the DatenPfad, the "KfW" Bildname and the number given to Picture
                ' in Bild_KfW_speichern.
                .Variables.Add("Ergebnisse.KfW.Uebersicht", Bild_laden(VB_Version.DatenPfadTemp & "\temp\KfW_" & VB_Version.Bildnummer & ".png"))

                ' Annual amounts per renewable source. The matching percentages follow in the same
                ' source order.
                .Variables.Add("Ergebnisse.EE_Klasse.Q_outg_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_outg_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Solarthermie_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Solarthermie_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Geothermie_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Geothermie_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Umweltwaerme_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Umweltwaerme_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_Abwaermeabwasser_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_Abwaermeabwasser_Jahr)
                ' The report names for solid and gaseous biomass ("Verfeuerung...") differ from
                ' the property names (FesteBiomasse, GasfoermigeBiomasse). Keep both in mind when
                ' renaming either side.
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

                ' Primary energy before the PV deduction and the PV electricity part, as an annual
                ' amount and as a percentage.
                .Variables.Add("Ergebnisse.EE_Klasse.Q_p_vorh_ohne_PV_Abzug_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_vorh_ohne_PV_Abzug_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_p_Strom_fuer_PV_Jahr", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Jahr)
                .Variables.Add("Ergebnisse.EE_Klasse.Q_p_Strom_fuer_PV_Prozent", VB_Allgemein.Bewertung.KfW.EE_Klasse_Q_p_Strom_fuer_PV_Prozent)

            End With

        Catch ex As Exception
            ' Message and stack trace are joined without a separator here, unlike the "-" used in
            ' Bild_KfW_speichern.
            MsgBox(ex.Message & ex.StackTrace)
        End Try


    End Sub

    ''' <summary>
    ''' Clears the form's KfW graphic, sets its output folder and base name, copies the current
    ''' values, redraws it and then saves picture number Bildnummer. Grafik_Aktualisieren runs
    ''' before Picture so that the saved image shows the new values. A failure here only shows a
    ''' message, and the caller still registers the expected file path.
    ''' </summary>
    Private Sub Bild_KfW_speichern(ByVal Bildnummer As Integer)
        Try
            'Grafik
            Grafik_KfW_WB_18599.Clear()
            Grafik_KfW_WB_18599.DatenPfad = VB_Version.DatenPfadTemp
            Grafik_KfW_WB_18599.Bildname = "KfW"
            With Grafik_KfW_WB_18599
                ' Art comes from Anlass_der_Berechnung, not from the Anlass_der_Berechnung_Typ
                ' that the caller uses for the active flag. Both Art and EnEV are converted with
                ' CInt.
                .Art = CInt(VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung)
                .EnEV = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
                .Wert_PE_vorh = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
                .Wert_PE_zul = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
                .Wert_HT_vorh = VB_Allgemein.Bewertung.KfW.HT_vorh
                .Wert_HT_zul = VB_Allgemein.Bewertung.KfW.HT_zul
                .Grafik_Aktualisieren()
            End With
            Grafik_KfW_WB_18599.Picture(Bildnummer)
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region

#Region "Ergebnisse als Grafik Chart"

    ''' <summary>
    ''' All six charts share one Bildnummer and are told apart only by their file-name prefix. The
    ''' ePass label then gets a second, separate number.
    ''' </summary>
    Private Sub ListLabel_Ergebnissgrafiken_anmelden()
        Dim Hoechstwert As Single

        Try
            With ListLabel
                'Übergabe Grafik Primärenergiebedarf
                VB_Version.Bildnummer = VB_Version.Bildnummer + 1
                ' Hoechstwert is computed once and passed unchanged to all six drawing calls.
                Hoechstwert = Berechnung_WB_18599_Hoechstwert()
                ' Chart1 is reused for every chart, so each chart is drawn and its file registered
                ' before the next drawing call reuses the control.
                Chart_Projekt_Primaerenergie_zeichnen(Chart1, 2, VB_Version.Bildnummer, Hoechstwert)
                .Variables.Add("Ergebnisse.Bilder.Primaerenergie_Projekt", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Primaerenergie_Projekt_" & VB_Version.Bildnummer & ".png"))

                Chart_Referenzgebaeude_Primaerenergie_zeichnen(Chart1, 2, VB_Version.Bildnummer, Hoechstwert)
                ' With Bildnummer 7, this loads
                ' "\temp\Chart_Primaerenergie_Referenzgebaeude_7.png", which has the same number
                ' as the project chart but a different prefix.
                .Variables.Add("Ergebnisse.Bilder.Primaerenergie_Referenzgebaeude", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Primaerenergie_Referenzgebaeude_" & VB_Version.Bildnummer & ".png"))

                'Übergabe Grafik Endenergiebedarf
                Chart_Projekt_Endenergie_zeichnen(Chart1, 2, VB_Version.Bildnummer, Hoechstwert)
                .Variables.Add("Ergebnisse.Bilder.Endenergie_Projekt", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Endenergie_Projekt_" & VB_Version.Bildnummer & ".png"))

                Chart_Referenzgebaeude_Endenergie_zeichnen(Chart1, 2, VB_Version.Bildnummer, Hoechstwert)
                .Variables.Add("Ergebnisse.Bilder.Endenergie_Referenzgebaeude", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Endenergie_Referenzgebaeude_" & VB_Version.Bildnummer & ".png"))


                'Uebernabe Energietraegerdiagramme
                Chart_Projekt_Energietraeger_zeichnen(Chart1, 2, VB_Version.Bildnummer, Hoechstwert)
                ' The energy-carrier pair follows the same pattern: draw first, then register the
                ' file of the same prefix and number.
                .Variables.Add("Ergebnisse.Bilder.Energietraeger_Projekt", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Energietraeger_Projekt_" & VB_Version.Bildnummer & ".png"))
                Chart_Referenzgebaeude_Energietraeger_zeichnen(Chart1, 2, VB_Version.Bildnummer, Hoechstwert)
                .Variables.Add("Ergebnisse.Bilder.Energietraeger_Referenzgebaeude", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Energietraeger_Referenzgebaeude_" & VB_Version.Bildnummer & ".png"))


                'ePass-Label
                '----------------------------------------------

                Dim ePass_Label As New Steuerelement_Grafik_EPass.Steuerelement_WB_Label
                ePass_Label.Clear()
                ePass_Label.DatenPfad = VB_Version.DatenPfadTemp
                ePass_Label.Bildname = "Label"
                ' Wert_vorh and Wert_PE both take Q_p_vorh_Jahr. Wert_EE takes Q_f_vorh_Jahr, and
                ' the Neubau and Altbau limits come from their own annual values.
                ePass_Label.Wert_vorh = VB_Allgemein.Bewertung.Q_p_vorh_Jahr
                ePass_Label.Wert_zul_Neubau = VB_Allgemein.Bewertung.Q_p_Neubau_Jahr
                ePass_Label.Wert_zul_Altbau = VB_Allgemein.Bewertung.Q_p_Altbau_Jahr
                ePass_Label.Wert_EE = VB_Allgemein.Bewertung.Q_f_vorh_Jahr
                ePass_Label.Wert_PE = VB_Allgemein.Bewertung.Q_p_vorh_Jahr
                ' EnEV is fixed at 1 here, whereas the KfW graphic takes it from Energiegesetz.
                ePass_Label.EnEV = 1
                ePass_Label.Aktualisieren()
                ' The second increment gives the label its own number; e.g. charts drawn with 7
                ' leave the label at 8, so "\temp\Label_8.png" is loaded.
                VB_Version.Bildnummer += 1
                ' Aktualisieren has already run, so the saved picture reflects the values set
                ' above.
                ePass_Label.Picture(VB_Version.Bildnummer)
                .Variables.Add("Ergebnisse.Bilder.Label", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Label_" & VB_Version.Bildnummer & ".png"))


            End With

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try


    End Sub

#End Region

#Region "Bauteilaufbau übergabe"
    ''' <summary>
    ''' Uebergabe der Bauteilwertausgabe
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ListLabel_Bauteile_anmelden()

        ' Any exception ends the method before the overview image is registered.
        Try
            With ListLabel

                ' The FXUA values of nine component groups fill bar slots 1 to 9 in a fixed order:
                ' wall, window, floor slab, ceiling, roof, roof window, Abseite, cellar and TWD.
                Chart_Balken_Bauteile1.Bauteil_1_Wert = VB_Allgemein.BauteilErgebnisse.Wand.FXUA
                Chart_Balken_Bauteile1.Bauteil_2_Wert = VB_Allgemein.BauteilErgebnisse.Fenster.FXUA
                Chart_Balken_Bauteile1.Bauteil_3_Wert = VB_Allgemein.BauteilErgebnisse.Sohle.FXUA
                Chart_Balken_Bauteile1.Bauteil_4_Wert = VB_Allgemein.BauteilErgebnisse.Decke.FXUA
                Chart_Balken_Bauteile1.Bauteil_5_Wert = VB_Allgemein.BauteilErgebnisse.Dach.FXUA
                Chart_Balken_Bauteile1.Bauteil_6_Wert = VB_Allgemein.BauteilErgebnisse.Dachfenster.FXUA
                Chart_Balken_Bauteile1.Bauteil_7_Wert = VB_Allgemein.BauteilErgebnisse.Abseite.FXUA
                Chart_Balken_Bauteile1.Bauteil_8_Wert = VB_Allgemein.BauteilErgebnisse.Keller.FXUA
                Chart_Balken_Bauteile1.Bauteil_9_Wert = VB_Allgemein.BauteilErgebnisse.TWD.FXUA

                'Anmeldung Bauteil 9 TWD
                Select Case VB_Version.Typ
                    ' Type 6 always hides bar 9. Type 7 decides by Energiegesetz, showing the bar
                    ' for the codes commented as EnEV and hiding it for those commented as GEG.
                    ' Other types or codes leave Bauteil_9_Aktiv as it was, because this method
                    ' does not reset it.
                    Case 6
                        Chart_Balken_Bauteile1.Bauteil_9_Aktiv = False
                    Case 7
                        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                            'EnEV
                            Case 2, 3, 7, 9, 11, 13
                                Chart_Balken_Bauteile1.Bauteil_9_Aktiv = True
                                'GEG
                            Case 5, 6, 8, 10, 12, 14
                                Chart_Balken_Bauteile1.Bauteil_9_Aktiv = False
                        End Select
                End Select

                ' The on-screen size and the print size are both set to 900 by 250.
                Chart_Balken_Bauteile1.Width = 900
                Chart_Balken_Bauteile1.Height = 250

                ' This method does not increment Bildnummer. It reuses the current value, and the
                ' "Chart_Bauteiluebersicht_" prefix keeps the file apart from other pictures with
                ' that number; e.g. 8 gives "Chart_Bauteiluebersicht_8.png".
                Chart_Balken_Bauteile1.Drucknummer = CInt(VB_Version.Bildnummer)
                Chart_Balken_Bauteile1.DatenPfad = VB_Version.DatenPfadTemp

                Chart_Balken_Bauteile1.Druckbreite = 900
                Chart_Balken_Bauteile1.Druckhoehe = 250

                ' Chart_erstellen runs only after the values, the bar 9 state, the sizes,
                ' Drucknummer and DatenPfad are set. The path on the next line must match the same
                ' DatenPfadTemp and number.
                Chart_Balken_Bauteile1.Chart_erstellen()
                .Variables.Add("Ergebnisse.Bilder.Bauteiluebersicht", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Bauteiluebersicht_" & VB_Version.Bildnummer & ".png"))


            End With

        Catch ex As Exception
            ' The error is shown to the user and not rethrown, so the print run continues without
            ' the component overview image.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

#End Region

End Class
