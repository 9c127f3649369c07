' Registers the data and images of one ventilation plant as report variables for printing.
' ListLabel_Lueftung_anmelden first raises the shared VB_Version.Bildnummer. It then has the
' rendering helpers write PNG files under VB_Version.DatenPfadTemp\temp tagged with that number.
' Finally it adds text, flag and image variables read from VB_Allgemein.Wohnbau.Lueftung and the
' project results. The image variables are loaded from the same numbered paths, so rendering has
' to finish before they are added and the number must not change in between. Each method catches
' its own exceptions and shows them in a message box instead of passing them on.
Imports Steuerelement_Grafik_Anlage

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    Private Sub ListLabel_Lueftung_anmelden(ByVal Anlagennummer As Integer)

        ' A fresh number per registration keeps this plant's temp image files apart from those of
        ' a plant registered earlier; all three helpers and the Bild_laden paths below use this
        ' same value.
        VB_Version.Bildnummer += 1
        Bild_Lueftung_Uebersicht(Anlagennummer, VB_Version.Bildnummer)
        Bild_Lueftung_Projekt_speichern(Anlagennummer, VB_Version.Bildnummer)
        Bild_Lueftung_Referenz_speichern(Anlagennummer, VB_Version.Bildnummer)

        ' An exception here, for example an Anlagennummer outside the Lueftung collection, skips
        ' every remaining Add and is only reported through the message box.
        Try
            With ListLabel_SE
                .Variables.Add("Lueftung.Bezeichnung", VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).Bezeichnung)
                Dim Berechnungsart_Lueftung As String
                ' The calculation method code selects the localized caption; only method 3 sets
                ' Einstellungen_Anzeigen to False, and a code outside 0 to 3 adds none of these
                ' three variables.
                Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_verfahren
                    Case 0
                        .Variables.Add("Lueftung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
                        .Variables.Add("Lueftung.Berechnungsart", 0)
                        .Variables.Add("Lueftung.Einstellungen_Anzeigen", True)
                    Case 1
                        .Variables.Add("Lueftung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
                        .Variables.Add("Lueftung.Berechnungsart", 1)
                        .Variables.Add("Lueftung.Einstellungen_Anzeigen", True)
                    Case 2
                        .Variables.Add("Lueftung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
                        .Variables.Add("Lueftung.Berechnungsart", 2)
                        .Variables.Add("Lueftung.Einstellungen_Anzeigen", True)
                    Case 3
                        .Variables.Add("Lueftung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
                        .Variables.Add("Lueftung.Berechnungsart", 3)
                        .Variables.Add("Lueftung.Einstellungen_Anzeigen", False)
                End Select
                ' Each component flag is added twice: as a Boolean for conditional report elements
                ' and as fixed German "Ja"/"Nein" text, which is not passed through MySprache.
                If VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Abluftanlage = True Then
                    .Variables.Add("Lueftung.Abluftanlage", True)
                    .Variables.Add("Lueftung.Abluftanlage_Text", "Ja")
                Else
                    .Variables.Add("Lueftung.Abluftanlage", False)
                    .Variables.Add("Lueftung.Abluftanlage_Text", "Nein")
                End If
                If VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_WRG = True Then
                    .Variables.Add("Lueftung.WRG", True)
                    .Variables.Add("Lueftung.WRG_Text", "Ja")
                Else
                    .Variables.Add("Lueftung.WRG", False)
                    .Variables.Add("Lueftung.WRG_Text", "Nein")
                End If
                If VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_WP = True Then
                    .Variables.Add("Lueftung.WP", True)
                    .Variables.Add("Lueftung.WP_Text", "Ja")
                Else
                    .Variables.Add("Lueftung.WP", False)
                    .Variables.Add("Lueftung.WP_Text", "Nein")
                End If
                If VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_HR = True Then
                    .Variables.Add("Lueftung.HR", True)
                    .Variables.Add("Lueftung.HR_Text", "Ja")
                Else
                    .Variables.Add("Lueftung.HR", False)
                    .Variables.Add("Lueftung.HR_Text", "Nein")
                End If
                ' How the air change rate and the heat recovery efficiency are stored depends on
                ' the method: method 0 keeps list indices, method 1 keeps exact numbers, and
                ' method 3 adds empty strings.
                If VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_verfahren = 0 Then
                    ' The index maps to a rate in steps of 0.1 starting at 0.4, written with a
                    ' decimal comma; for example index 3 gives "0,7" and index 6 gives "1,0".
                    Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Anlagenluftwechsel
                        Case 0
                            .Variables.Add("Lueftung.Anlagenluftwechsel", "0,4")
                        Case 1
                            .Variables.Add("Lueftung.Anlagenluftwechsel", "0,5")
                        Case 2
                            .Variables.Add("Lueftung.Anlagenluftwechsel", "0,6")
                        Case 3
                            .Variables.Add("Lueftung.Anlagenluftwechsel", "0,7")
                        Case 4
                            .Variables.Add("Lueftung.Anlagenluftwechsel", "0,8")
                        Case 5
                            .Variables.Add("Lueftung.Anlagenluftwechsel", "0,9")
                        Case 6
                            .Variables.Add("Lueftung.Anlagenluftwechsel", "1,0")
                    End Select
                    ' Index 0 stands for 0.6 and index 1 for 0.8, again as fixed strings with a
                    ' decimal comma.
                    Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Waermebereitstellungsgrad
                        Case 0
                            .Variables.Add("Lueftung.WRG_Waermebereitstellungsgrad", "0,6")
                        Case 1
                            .Variables.Add("Lueftung.WRG_Waermebereitstellungsgrad", "0,8")
                    End Select
                ElseIf VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_verfahren = 1 Then
                    ' FormatNumber rounds to 2 decimals for the rate and 3 for the efficiency
                    ' using the current culture, so a rate of 0.456 prints as 0.46 with that
                    ' culture's decimal separator.
                    .Variables.Add("Lueftung.Anlagenluftwechsel", FormatNumber(VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Anlagenluftwechsel_Detailliert, 2).ToString)
                    .Variables.Add("Lueftung.WRG_Waermebereitstellungsgrad", FormatNumber(VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Waermebereitstellungsgrad_Detailliert, 3).ToString)
                ElseIf VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_verfahren = 3 Then
                    .Variables.Add("Lueftung.Anlagenluftwechsel", "")
                    .Variables.Add("Lueftung.WRG_Waermebereitstellungsgrad", "")
                End If
                ' Supply code 0 is written as central and code 1 as decentral, in fixed German
                ' text.
                Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Versorgung
                    Case 0
                        .Variables.Add("Lueftung.WRG_Versorgung", "Zentral")
                    Case 1
                        .Variables.Add("Lueftung.WRG_Versorgung", "Dezentral")
                End Select
                ' The same buffer is reset before the heat recovery detail text here and again
                ' before the fan text, so the two descriptions never mix.
                Berechnungsart_Lueftung = ""
                ' Only method 1 yields a detail text. It starts with the setting's name and adds
                ' Chr(13)-separated lines for the frost protection option. For option 0 the limit
                ' outdoor temperature is appended only when its check flag is set. For option 2
                ' the fan runtime correction factor is always appended.
                Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_verfahren
                    Case 1
                        Berechnungsart_Lueftung = Berechnungsart_Lueftung & VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Detail_Bezeichnung
                        Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Detail_Schutz_Einfrieren
                            Case 0
                                Berechnungsart_Lueftung = Berechnungsart_Lueftung & Chr(13) & MySprache(My.Settings.Beschriftung_Schutz_Einfrieren_1)
                                If VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Detail_Grenz_Temperatur_Check = True Then
                                    Berechnungsart_Lueftung = Berechnungsart_Lueftung & Chr(13) & "Grenz-Außentemperatur = " & CStr(VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Detail_Grenz_Temperatur) & " °C"
                                End If
                            Case 1
                                Berechnungsart_Lueftung = Berechnungsart_Lueftung & Chr(13) & MySprache(My.Settings.Beschriftung_Schutz_Einfrieren_2)
                            Case 2
                                Berechnungsart_Lueftung = Berechnungsart_Lueftung & Chr(13) & MySprache(My.Settings.Beschriftung_Schutz_Einfrieren_3)
                                Berechnungsart_Lueftung = Berechnungsart_Lueftung & Chr(13) & "Korrekturfaktor Laufzeit der Ventilatoren = " & CStr(VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator)
                        End Select

                End Select
                .Variables.Add("Lueftung.WRG_Detailbeschreibung", Berechnungsart_Lueftung)
                ' The heat pump type, the reheater design temperature and the fan type each map
                ' codes 0 and 1 to fixed text; for example design code 1 gives "45°C" and fan code
                ' 0 gives "DC".
                Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_WP_Typ
                    Case 0
                        .Variables.Add("Lueftung.WP_Trinkwassererwaermung", "mit Trinkwassererwärmung")
                    Case 1
                        .Variables.Add("Lueftung.WP_Trinkwassererwaermung", "ohne Trinkwassererwärmung")
                End Select
                Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Auslegungstemperatur
                    Case 0
                        .Variables.Add("Lueftung.HR_Auslegungstemperatur", "35°C")
                    Case 1
                        .Variables.Add("Lueftung.HR_Auslegungstemperatur", "45°C")
                End Select
                Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Ventilator
                    Case 0
                        .Variables.Add("Lueftung.Ventilator_Typ", "DC")
                    Case 1
                        .Variables.Add("Lueftung.Ventilator_Typ", "AC")
                End Select
                Berechnungsart_Lueftung = ""
                ' Same pattern for the fan: method 1 gives the name and, if the check flag is set,
                ' a second line with the volume-related fan power in W/m³h; every other method
                ' leaves an empty string.
                Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_verfahren
                    Case 1
                        Berechnungsart_Lueftung = Berechnungsart_Lueftung & VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Detail_Bezeichnung
                        If VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Detail_Volumenbezogene_Ventilatorleistung_Check = True Then
                            Berechnungsart_Lueftung = Berechnungsart_Lueftung & Chr(13) & "Volumenbezogene Ventilatorleistung = " & CStr(VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Detail_Volumenbezogene_Ventilatorleistung) & " W/m³h"
                        Else
                        End If
                End Select
                .Variables.Add("Lueftung.Ventilator_Detailbeschreibung", Berechnungsart_Lueftung)

                Dim Uebergabe_Text As String
                Uebergabe_Text = ""
                ' Transfer details apply only when a heat pump or a reheater exists; the text
                ' joins the outlet position and the control type with ", ", and otherwise both
                ' variables are added as False and empty.
                If VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_WP Or VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_HR Then
                    .Variables.Add("Lueftung.Uebergabe", True)
                    Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Anordnung
                        Case 0
                            Uebergabe_Text = Uebergabe_Text & MySprache(My.Settings.Beschriftung_Luftauslaesse_Aussenwandbereich)
                        Case 1
                            Uebergabe_Text = Uebergabe_Text & MySprache(My.Settings.Beschriftung_Luftauslaesse_Innenwandbereich)
                    End Select
                    Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Regelung
                        Case 0
                            Uebergabe_Text = Uebergabe_Text & ", " & MySprache(My.Settings.Beschriftung_Regelung_mit_Einzelraumregelung)
                        Case 1
                            Uebergabe_Text = Uebergabe_Text & ", " & MySprache(My.Settings.Beschriftung_Regelung_ohne_Einzelraumregelung_mit_Vorregelung)
                        Case 2
                            Uebergabe_Text = Uebergabe_Text & ", " & MySprache(My.Settings.Beschriftung_Regelung_ohne_Einzelraumregelung)
                    End Select
                    .Variables.Add("Lueftung.Uebergabe_Text", Uebergabe_Text)
                Else
                    .Variables.Add("Lueftung.Uebergabe", False)
                    .Variables.Add("Lueftung.Uebergabe_Text", "")
                End If
                ' Distribution is shown when any of heat recovery, heat pump or reheater exists;
                ' loss codes 1 and 2 both name the location outside the thermal envelope and add
                ' roof or basement in brackets.
                If VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_WRG Or VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_WP Or VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_HR Then
                    .Variables.Add("Lueftung.Verteilung", True)
                    Select Case VB_Allgemein.Wohnbau.Lueftung(Anlagennummer).q_l_Waermeverlust
                        Case 0
                            .Variables.Add("Lueftung.Verteilung_Text", MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle))
                        Case 1
                            .Variables.Add("Lueftung.Verteilung_Text", MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle) & " (" & MySprache(My.Settings.Beschriftung_Dach) & ")")
                        Case 2
                            .Variables.Add("Lueftung.Verteilung_Text", MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle) & " (" & MySprache(My.Settings.Beschriftung_Keller) & ")")
                    End Select
                Else
                    .Variables.Add("Lueftung.Verteilung", False)
                    .Variables.Add("Lueftung.Verteilung_Text", "")
                End If
                ' Referenzgebäude
                If VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 0 And VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then
                    ' Energy law code 0 combined with building type 3 gets a fixed sentence, and
                    ' codes 2, 3, 7, 9, 11 and 13 get the localized caption; any other combination
                    ' adds no Referenzgebaeude variable.
                    .Variables.Add("Lueftung.Referenzgebaeude", "Die Referenzanlage entspricht der Anlage im Projekt.")
                ElseIf VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 2 Or
                       VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 3 Or
                       VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 7 Or
                       VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 9 Or
                       VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 11 Or
                       VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 13 Then
                    .Variables.Add("Lueftung.Referenzgebaeude", MySprache(My.Settings.Beschriftung_Referenzgebaeude_Lueftung_4108_2009_1))
                End If
                ' These paths have to match the names the rendering steps above used with the same
                ' Bildnummer; the Formblatt path is exactly the one
                ' Bild_Lueftung_Projekt_speichern saves to, including the ".Png" spelling.
                .Variables.Add("Lueftung.Bilder.Uebersicht", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Lueftung_Grafik_4701_" & CStr(VB_Version.Bildnummer) & ".png"))
                .Variables.Add("Lueftung.Bilder.Formblatt", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Lueftung_Projekt_" & CStr(VB_Version.Bildnummer) & ".Png"))
                .Variables.Add("Lueftung.Bilder.Formblatt_Referenz", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Lueftung_Referenz_" & CStr(VB_Version.Bildnummer) & ".Png"))
            End With
        Catch ex As Exception
            ' The message includes the stack trace; the caller continues with only the variables
            ' added before the failure.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Configures the overview diagram control with the plant's method and component flags, redraws
    ''' it, and calls Picture with Bildnummer. The control is a form field used again on every call,
    ''' so it is cleared and given its data path before any other property is set.
    ''' </summary>
    Private Sub Bild_Lueftung_Uebersicht(ByVal Anlagennummer As Integer, ByVal Bildnummer As Integer)
        Try
            Steuerelement_Lueftung_4701_Grafik1.Clear()
            Steuerelement_Lueftung_4701_Grafik1.DatenPfad = VB_Version.DatenPfadTemp
            With VB_Allgemein.Wohnbau.Lueftung(Anlagennummer)
                Steuerelement_Lueftung_4701_Grafik1.Erzeuger_Berechnung = .q_l_verfahren
                Steuerelement_Lueftung_4701_Grafik1.Abluftanlage_vorhanden = .q_l_Abluftanlage
                Steuerelement_Lueftung_4701_Grafik1.WRG_vorhanden = .q_l_WRG
                Steuerelement_Lueftung_4701_Grafik1.WP_vorhanden = .q_l_WP
                Steuerelement_Lueftung_4701_Grafik1.HR_vorhanden = .q_l_HR
                ' Aktualisieren runs only after every property, including Aktiv, is set, and
                ' Picture is called after it.
                Steuerelement_Lueftung_4701_Grafik1.Aktiv = True
            End With
            Steuerelement_Lueftung_4701_Grafik1.Aktualisieren()
            ' Picture takes a Single, hence the CSng of the integer image number.
            Steuerelement_Lueftung_4701_Grafik1.Picture(CSng(Bildnummer))
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the project result image. It fills the heat balance control and the auxiliary energy
    ''' control from Ergebnisse_Projekt.Q_V(Anlagennummer), and calls Picture on each with
    ''' Bildnummer. It then stacks both resulting images on one bitmap and saves it as
    ''' Anlage_Lueftung_Projekt_&lt;n&gt;.Png.
    ''' </summary>
    Private Sub Bild_Lueftung_Projekt_speichern(ByVal Anlagennummer As Integer, ByVal Bildnummer As Integer)
        Try
            Steuerelement_Lueftung_4701_Waerme1.Clear()
            Steuerelement_Lueftung_4701_Waerme1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Lueftung_4701_Waerme1.Bezeichnung = "Projekt"
            ' Values are copied one to one from this plant's project results; the control works
            ' only with what is assigned here before Aktualisieren.
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(Anlagennummer)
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
            Steuerelement_Lueftung_4701_Waerme1.Aktualisieren()
            Steuerelement_Lueftung_4701_Waerme1.Picture(CSng(Bildnummer))

            ' The auxiliary energy control follows the same order as the heat control: Clear,
            ' DatenPfad, properties, Aktualisieren, Picture.
            Steuerelement_Lueftung_4701_Hilfsenergie1.Clear()
            Steuerelement_Lueftung_4701_Hilfsenergie1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Lueftung_4701_Hilfsenergie1.Versatz = -230
            Steuerelement_Lueftung_4701_Hilfsenergie1.Versatz_Hoehe = -230
            With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(Anlagennummer)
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
            Steuerelement_Lueftung_4701_Hilfsenergie1.Picture(CSng(Bildnummer))

            Dim PB_Lueftung As New PictureBox
            ' The canvas size follows the two parts: 870 pixels for the heat image plus 650 for
            ' the auxiliary energy image gives the height of 1520, and both are drawn at the full
            ' width of 1260.
            Dim Bild_Lueftung As New Bitmap(1260, 1520, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim GfxPaint As Graphics = Graphics.FromImage(Bild_Lueftung)

            GfxPaint.Clear(Color.White)
            GfxPaint.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            GfxPaint.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            GfxPaint.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ' Both images are read back from the numbered temp files, so the Picture calls above
            ' have to run first. DrawImage scales each image to its target rectangle, and the
            ' second one starts at y = 870, directly below the first.
            GfxPaint.DrawImage(Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Lueftung_Waerme_4701_" & CStr(Bildnummer) & ".png"), 0, 0, 1260, 870)
            GfxPaint.DrawImage(Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Lueftung_Hilfsenergie_4701_" & CStr(Bildnummer) & ".png"), 0, 870, 1260, 650)
            ' The PictureBox only carries the bitmap to Bild_speichern; the saved path is the one
            ' ListLabel_Lueftung_anmelden later loads as Lueftung.Bilder.Formblatt.
            PB_Lueftung.Image = Bild_Lueftung
            Bild_speichern(PB_Lueftung.Image, VB_Version.DatenPfadTemp & "\temp\Anlage_Lueftung_Projekt_" & CStr(Bildnummer) & ".Png", System.Drawing.Imaging.ImageFormat.Png)

        Catch ex As Exception
            ' A failure in any of the three stages ends the method here after the message box, so
            ' later stages of this method do not run.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
End Class
