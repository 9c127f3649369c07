' Wires the report menu items of the building-energy print form to the List & Label designer and
' exporter, registers report variables on the shared ListLabel instance, and renders temperature
' graphics of component build-ups. Each menu handler sets the form's Design flag and builds a
' template path from VB_Version.DatenPfadVorlagen plus "\Vorlagen\" and a fixed .lst name. It then
' passes that path either to Design_18599_WB, which binds the print data and opens the designer,
' or to Export_18599_WB with an export name and a list of formats.
' Bauteilaufbauten_Grafik_erzeugen loads one component's climate data and one layer region into a
' GlaserControl and asks it for a picture by number. Bauteilart supplies that control's localized
' component-type label.
Imports Start.Modul_Sprache
Imports combit.Reporting

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    Private Sub ListLabel_Anlagenuebersicht_anmelden()
        Try
            With Me.ListLabel

            End With

        Catch ex As Exception
            ' Any exception is shown in a message box with its stack trace appended and is then
            ' swallowed, so the caller carries on as if registration had succeeded; the other
            ' *_anmelden methods follow the same pattern.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    Private Sub ListLabel_Warmwasser_anmelden()
        Try
            With Me.ListLabel

            End With

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    Private Sub ListLabel_Heizung_anmelden()
        Try
            With Me.ListLabel

            End With

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    Private Sub ListLabel_Lueftung_anmelden()
        Try
            With Me.ListLabel

            End With

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    Private Sub ListLabel_Klima_anmelden()
        Try
            With Me.ListLabel

            End With

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Adds three variables for the summer heat protection section: the localized region label, the
    ''' region's characteristic value and the map image.
    ''' </summary>
    Private Sub ListLabel_Sommerlicher_Waermeschutz_anmelden()
        Try
            With Me.ListLabel
                ' Klimaregion 0, 1 and 2 select the settings Beschriftung_Region_A, _B and _C,
                ' translated through MySprache; for example, 1 yields the translated B label. Any
                ' other value adds no SommerlicherWaermeschutz.Region variable at all, while the
                ' two variables below are still added.
                Select Case VB_Sommerlicher_Waermeschutz.Klimaregion
                    Case 0 : .Variables.Add("SommerlicherWaermeschutz.Region", MySprache(My.Settings.Beschriftung_Region_A))
                    Case 1 : .Variables.Add("SommerlicherWaermeschutz.Region", MySprache(My.Settings.Beschriftung_Region_B))
                    Case 2 : .Variables.Add("SommerlicherWaermeschutz.Region", MySprache(My.Settings.Beschriftung_Region_C))
                End Select
                ' The value is added whether or not a region label was matched above, so a
                ' template may show a value without a label.
                .Variables.Add("SommerlicherWaermeschutz.Region_Wert", VB_Sommerlicher_Waermeschutz.Kennwert_Klimaregion_Wert)
                ' The map is passed as a resource image object, so the template can place it as a
                ' picture variable rather than as text.
                .Variables.Add("SommerlicherWaermeschutz.Grafik.Karte", My.Resources.Deutschlandkarte)
            End With

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub


    Private Sub ListLabel_Normen_anmelden()
        Try
            With Me.ListLabel

            End With

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Every menu handler in this file sets Design to True before handing off. No method in this
    ''' file reads the flag.
    ''' </summary>
    Private Sub Menu_Vorlage_Kopf_Fusszeile_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Kopf_Fusszeile_0.Click
        Design = True
        ' With DatenPfadVorlagen "C:\Daten", this opens
        ' "C:\Daten\Vorlagen\Vorlage_4108_Kopf_Fusszeile.lst". The folder value is joined directly
        ' to a string that starts with a backslash.
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Kopf_Fusszeile" & ".lst")
    End Sub
    Private Sub Menu_Vorlage_Kopf_Fusszeile_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Kopf_Fusszeile_1.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Kopf_Fusszeile_1" & ".lst")
    End Sub
    Private Sub Menu_Vorlage_Kopf_Fusszeile_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Kopf_Fusszeile_2.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_4108_Kopf_Fusszeile_2" & ".lst")
    End Sub

    Private Sub Menu_Vorlage_Deckblatt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Deckblatt.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Deckblatt" & ".lst")
    End Sub
    Private Sub Menu_Export_Deckblatt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Deckblatt.Click
        Design = True
        ' The export call takes the same template as the design handler above, plus an export name
        ' and a semicolon-separated list of offered formats; most exports here offer RTF, PDF,
        ' XLS, XPS and JPEG pictures.
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Deckblatt" & ".lst", "Deckblatt", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Inhaltsverzeichnis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Inhaltsverzeichnis.Click
        Design = True
        ' The table of contents goes through Design_Inhaltsverzeichnis_18599_WB instead of the
        ' shared Design_18599_WB, so it does not use the data binding set up there.
        Design_Inhaltsverzeichnis_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Inhaltsverzeichnis" & ".lst")
    End Sub

    Private Sub Menu_Vorlage_Vorbemerkung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Vorbemerkung.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Vorbemerkung" & ".lst")
    End Sub
    Private Sub Menu_Export_Vorbemerkung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Vorbemerkung.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Vorbemerkung" & ".lst", "Vorbemerkung", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Projektdaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Projektdaten.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Projektdaten" & ".lst")
    End Sub
    Private Sub Menu_Export_Projektdaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Projektdaten.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Projektdaten" & ".lst", "Projektdaten", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Ergebnisse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Ergebnisse.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Ergebnisse" & ".lst")
    End Sub
    Private Sub Menu_Export_Ergebnisse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Ergebnisse.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Ergebnisse" & ".lst", "Ergebnisse", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Auswertung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Auswertung.Click
        Design = True
        ' The Auswertung menu opens the Ergebnisgrafiken template; its export below uses the name
        ' "Auswertungen".
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Ergebnisgrafiken" & ".lst")
    End Sub
    Private Sub Menu_Export_Auswertung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Auswertung.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Ergebnisgrafiken" & ".lst", "Auswertungen", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Strom_P5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Strom_P5.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Strom_P5" & ".lst")
    End Sub

    Private Sub Menu_Export_Strom_P5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Strom_P5.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Strom_P5" & ".lst", "Strom_P5", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_EEWärmG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_EEWärmG.Click
        Design = True
        ' The template file is named EEWarmeG, without the umlaut, while the export name below is
        ' "EEWaermG"; both strings must match the file on disk and the export side exactly as
        ' written.
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_EEWarmeG" & ".lst")
    End Sub

    Private Sub Menu_Export_EEWaermG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_EEWaermG.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_EEWarmeG" & ".lst", "EEWaermG", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub
    ''' <summary>
    ''' Only a design handler exists here for the Nutzungsrandbedingungen template.
    ''' </summary>
    Private Sub Menu_Vorlage_Nutzungsrandbedingungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Nutzungsrandbedingungen.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Nutzungsrandbedingungen" & ".lst")
    End Sub


    Private Sub Menu_Vorlage_Bauteile_Uebersicht_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Bauteile_Uebersicht.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteile_Uebersicht" & ".lst")
    End Sub
    Private Sub Menu_Export_BauteileUebersicht_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_BauteileUebersicht.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteile_Uebersicht" & ".lst", "Bauteile_Uebersicht", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub
    Private Sub Menu_Vorlage_Bauteile_Detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Bauteile_Detail.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteile_Detail" & ".lst")
    End Sub
    Private Sub Menu_Export_BauteileDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_BauteileDetail.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteile_Detail" & ".lst", "Bauteile_Detail", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Bauteile_Mindestwaermeschutz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Bauteile_Mindestwaermeschutz.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteile_Mindestwaermeschutz" & ".lst")
    End Sub
    Private Sub Menu_Export_Bauteile_Mindestwaermeschutz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Bauteile_Mindestwaermeschutz.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteile_Mindestwaermeschutz" & ".lst", "Bauteile_Mindestwaermeschutz", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub
#Region "Grafik Bauteilaufbauten erzeugen"
    ''' <summary>
    ''' Builds a fresh GlaserControl for one component and one layer region, computes it and
    ''' requests picture number Bildnummer. The Using block disposes the control even when an
    ''' exception is raised. All three arguments are Single values but are used as whole-number
    ''' indexes and case selectors.
    ''' </summary>
    Private Sub Bauteilaufbauten_Grafik_erzeugen(ByVal Bauteilnummer As Single, ByVal Schichtbereich As Single, ByVal Bildnummer As Single)
        Try
            Using GlaserControl As New Glaserdiagramm.GlaserControl
            ' Clear comes first, so nothing from a previous layer list or setting is carried over
            ' before the scale, label and legend options are set to 0 and the control is pointed
            ' at the temp folder.
            GlaserControl.Clear()
            GlaserControl.Skalentyp = 0
            GlaserControl.Beschriftung = 0
            GlaserControl.Legende = 0
            GlaserControl.DatenPfad = VB_Version.DatenPfadTemp

            ' Bauteilnummer indexes VB_Bauteilaufbauten directly, so a number outside the array's
            ' range raises an exception that is reported by the Catch below.
            With VB_Bauteilaufbauten(Bauteilnummer)
                GlaserControl.RSI = .RSIWert
                GlaserControl.RSE = .RSEWert

                ' DIN_Norm_4108_3 selects which climate record feeds the control: 0 copies every
                ' dew and evaporation value from .Klima, and 1 copies the same set of fields from
                ' .Klima_2010. For any other value, this method sets none of those climate
                ' properties.
                GlaserControl.DIN_Norm_4108_3 = .DIN_Norm_4108_3
                Select Case .DIN_Norm_4108_3
                    Case 0
                        GlaserControl.Tau_Temp_Innen = .Klima.Tau_Temp_Innen
                        GlaserControl.Tau_Temp_Aussen = .Klima.Tau_Temp_Aussen
                        GlaserControl.Tau_Feucht_Innen = .Klima.Tau_Feucht_Innen
                        GlaserControl.Tau_Feucht_Aussen = .Klima.Tau_Feucht_Aussen
                        GlaserControl.Tau_Dauer = .Klima.Tau_Dauer
                        GlaserControl.Dunst_Temp_Innen = .Klima.Dunst_Temp_Innen
                        GlaserControl.Dunst_Temp_Aussen = .Klima.Dunst_Temp_Aussen
                        GlaserControl.Dunst_Feucht_Innen = .Klima.Dunst_Feucht_Innen
                        GlaserControl.Dunst_Feucht_Aussen = .Klima.Dunst_Feucht_Aussen
                        GlaserControl.Dunst_Dauer = .Klima.Dunst_Dauer
                        GlaserControl.Tau_Wasserdampfteildruck_Innen = .Klima.Tau_Wasserdampfteildruck_Innen
                        GlaserControl.Tau_Wasserdampfteildruck_Aussen = .Klima.Tau_Wasserdampfteildruck_Aussen
                        GlaserControl.Dunst_Wasserdampfteildruck_Innen = .Klima.Dunst_Wasserdampfteildruck_Innen
                        GlaserControl.Dunst_Wasserdampfteildruck_Aussen = .Klima.Dunst_Wasserdampfteildruck_Aussen
                        GlaserControl.Dunst_Saettigungsdampfdruck_Taubereich_Wand = .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                        GlaserControl.Dunst_Saettigungsdampfdruck_Taubereich_Dach = .Klima.Dunst_Saettigungsdampfdruck_Taubereich_Dach

                    Case 1
                        GlaserControl.Tau_Temp_Innen = .Klima_2010.Tau_Temp_Innen
                        GlaserControl.Tau_Temp_Aussen = .Klima_2010.Tau_Temp_Aussen
                        GlaserControl.Tau_Feucht_Innen = .Klima_2010.Tau_Feucht_Innen
                        GlaserControl.Tau_Feucht_Aussen = .Klima_2010.Tau_Feucht_Aussen
                        GlaserControl.Tau_Dauer = .Klima_2010.Tau_Dauer
                        GlaserControl.Dunst_Temp_Innen = .Klima_2010.Dunst_Temp_Innen
                        GlaserControl.Dunst_Temp_Aussen = .Klima_2010.Dunst_Temp_Aussen
                        GlaserControl.Dunst_Feucht_Innen = .Klima_2010.Dunst_Feucht_Innen
                        GlaserControl.Dunst_Feucht_Aussen = .Klima_2010.Dunst_Feucht_Aussen
                        GlaserControl.Dunst_Dauer = .Klima_2010.Dunst_Dauer
                        GlaserControl.Tau_Wasserdampfteildruck_Innen = .Klima_2010.Tau_Wasserdampfteildruck_Innen
                        GlaserControl.Tau_Wasserdampfteildruck_Aussen = .Klima_2010.Tau_Wasserdampfteildruck_Aussen
                        GlaserControl.Dunst_Wasserdampfteildruck_Innen = .Klima_2010.Dunst_Wasserdampfteildruck_Innen
                        GlaserControl.Dunst_Wasserdampfteildruck_Aussen = .Klima_2010.Dunst_Wasserdampfteildruck_Aussen
                        GlaserControl.Dunst_Saettigungsdampfdruck_Taubereich_Wand = .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Wand
                        GlaserControl.Dunst_Saettigungsdampfdruck_Taubereich_Dach = .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach
                End Select
                ' The control receives the translated type label from Bauteilart, not the numeric
                ' code. The roof flag is set only for type 10; for every other type it gets 0,
                ' which converts to False.
                GlaserControl.Typ = Bauteilart(.Typ)
                Select Case .Typ
                    Case 10 : GlaserControl.Dunst_Temp_Dach_Ja = True
                    Case Else : GlaserControl.Dunst_Temp_Dach_Ja = 0
                End Select
                ' Schichtbereich 1 to 4 picks the first index of Schichtaufbau and the matching
                ' Prozent entry. The four cases differ only in that index. Any other value adds no
                ' layers and sets neither Prozent nor Schichtbereich, yet the control is still
                ' updated and asked for a picture.
                Select Case Schichtbereich
                    Case 1
                        Dim Sp As Single = 0
                        ' Each region has layer slots 1 to 15. Only slots whose Material is
                        ' non-empty are passed to the control, and Sp numbers them consecutively.
                        ' For example, if slots 1, 2 and 5 are filled, they are added as layers 1,
                        ' 2 and 3, so the control sees no gaps.
                        For i As Single = 1 To 15
                            If .Schichtaufbau(1, i).Material <> "" Then
                                Sp += 1
                                With .Schichtaufbau(1, i)
                                    GlaserControl.Add(Sp, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)
                                End With
                            End If
                        Next i
                        ' The region's share is taken from the same index as the layers.
                        ' Schichtbereich is then given to the control as the text "1" rather than
                        ' a number.
                        GlaserControl.Prozent = .Prozent(1)
                        GlaserControl.Schichtbereich = "1"
                    Case 2
                        Dim Sp As Single = 0
                        For i As Single = 1 To 15
                            If .Schichtaufbau(2, i).Material <> "" Then
                                Sp += 1
                                With .Schichtaufbau(2, i)
                                    GlaserControl.Add(Sp, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)
                                End With
                            End If
                        Next i
                        GlaserControl.Prozent = .Prozent(2)
                        GlaserControl.Schichtbereich = "2"
                    Case 3
                        Dim Sp As Single = 0
                        For i As Single = 1 To 15
                            If .Schichtaufbau(3, i).Material <> "" Then
                                Sp += 1
                                With .Schichtaufbau(3, i)
                                    GlaserControl.Add(Sp, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)
                                End With
                            End If
                        Next i
                        GlaserControl.Prozent = .Prozent(3)
                        GlaserControl.Schichtbereich = "3"
                    Case 4
                        Dim Sp As Single = 0
                        For i As Single = 1 To 15
                            If .Schichtaufbau(4, i).Material <> "" Then
                                Sp += 1
                                With .Schichtaufbau(4, i)
                                    GlaserControl.Add(Sp, .Material, .Dichte, .Dicke, .Lambda, .MueMin, .MueMax, .Muster)
                                End With
                            End If
                        Next i
                        GlaserControl.Prozent = .Prozent(4)
                        GlaserControl.Schichtbereich = "4"
                End Select
                ' Aktualisieren runs only after all climate values, the type and the layers are
                ' set, and the picture is requested only after that update, so it reflects the
                ' current inputs.
                GlaserControl.Aktualisieren()
                GlaserControl.Picture_nur_Temperatur(Bildnummer)
            End With
            End Using
        Catch ex As Exception
            ' This handler separates message and stack trace with "-", unlike the *_anmelden
            ' methods above.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Maps a component type code to its translated label via MySprache. Codes 0 to 13 each have a
    ''' case, and code 2 reads the Beschriftung_Abseitenwand setting instead of a Typ_2 setting. Any
    ''' other value falls back to the type 0 label; for example, 13 gives the Typ_13 label, while 14
    ''' or 2.5 gives the Typ_0 label.
    ''' </summary>
    Public Function Bauteilart(ByVal Typ As Single) As String
        Select Case Typ
            Case 0 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_0)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_1)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Abseitenwand)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_3)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_4)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_5)
            Case 6 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_6)
            Case 7 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_7)
            Case 8 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_8)
            Case 9 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_9)
            Case 10 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_10)
            Case 11 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_11)
            Case 12 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_12)
            Case 13 : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_13)
            Case Else : Return MySprache(My.Settings.Beschriftung_Bauteil_Typ_0)
        End Select
    End Function
#End Region

    ''' <summary>
    ''' The handlers from here follow the same pattern as those above: the design opens the template
    ''' and the export reuses the identical path.
    ''' </summary>
    Private Sub Menu_Vorlage_Warmwasser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Warmwasser.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Warmwasser" & ".lst")
    End Sub

    Private Sub Menu_Export_Warmwasser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Warmwasser.Click
        Design = True
        ' The Warmwasser, Heizung and Lueftung exports omit RTF from the format list, while Klima
        ' and the sections above include it.
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Warmwasser" & ".lst", "Warmwasser", "PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Heizung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Heizung.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Heizung" & ".lst")
    End Sub
    Private Sub Menu_Export_Heizung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Heizung.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Heizung" & ".lst", "Heizung", "PDF;XLS;XPS;PICTURE_JPEG")
    End Sub

    Private Sub Menu_Vorlage_Lueftung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Lueftung.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Lueftung" & ".lst")
    End Sub


    Private Sub Menu_Export_Lueftung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Lueftung.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Lueftung" & ".lst", "Lueftung", "PDF;XLS;XPS;PICTURE_JPEG")
    End Sub
    Private Sub Menu_Vorlage_Klima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Klima.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Klima" & ".lst")
    End Sub

    Private Sub Menu_Export_Klima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Klima.Click
        Design = True
        ' Unlike the three technical sections before it, the Klima export offers RTF.
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Klima" & ".lst", "Klima", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub
    Private Sub Menu_Vorlage_SommerlicherWaermeschutz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_SommerlicherWaermeschutz.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Sommerlicher_Waermeschutz" & ".lst")
    End Sub

    Private Sub Menu_Export_SommerlicherWaermeschutz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_SommerlicherWaermeschutz.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Sommerlicher_Waermeschutz" & ".lst", "Sommerlicher_Waermeschutz", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub
#Region "Bauteilnachweis"
    ''' <summary>
    ''' This handler and the one below open the component-proof templates for design only.
    ''' </summary>
    Private Sub Menu_Vorlage_Deckblatt_Bauteilnachweis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Deckblatt_Bauteilnachweis.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Deckblatt_Bauteilnachweis" & ".lst")
    End Sub
    Private Sub Menu_Vorlage_Bauteilnachweis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Bauteilnachweis.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Bauteilnachweis" & ".lst")
    End Sub

#End Region

    Private Sub Menu_Vorlage_Normen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Vorlage_Normen.Click
        Design = True
        Design_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Normen" & ".lst")
    End Sub
    ''' <summary>
    ''' The Normen export uses the same template as the design handler above, with the export name
    ''' "Normen".
    ''' </summary>
    Private Sub Menu_Export_Normen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Export_Normen.Click
        Design = True
        Export_18599_WB(VB_Version.DatenPfadVorlagen & "\Vorlagen\Vorlage_18599_WB_Normen" & ".lst", "Normen", "RTF;PDF;XLS;XPS;PICTURE_JPEG")
    End Sub
    ''' <summary>
    ''' Prints the list template Vorlagedatei and names the export job output Ausgabedatei. The
    ''' licence and export options are reset on every call, so a previous export's settings do not
    ''' carry into this print.
    ''' </summary>
    Private Sub Print_18599_WB(ByVal Vorlagedatei As String, ByVal Ausgabedatei As String)
        Try
            ' The licence is assigned before each print, just as Design_18599_WB does before
            ' designing.
            Me.ListLabel.LicensingInfo = List_Label_Lizenz

            'Reset Export Options
            Me.ListLabel.ExportOptions.Clear()

            ' The job filename is set through the core option after the clear, so it is not wiped
            ' by it.
            Me.ListLabel.Core.LlSetOptionString(LlOptionString.ExportJobFilename, Ausgabedatei)
            ' Prints the list project directly with the file-menu flag combined into the print
            ' mode, and -1 is cast to LlBoxType for the box argument. No data binding is set here,
            ' so this call prints from whatever source the ListLabel instance was last bound to.
            Me.ListLabel.Print(LlProject.List, Vorlagedatei, False, LlPrintMode.Direct Or LlPrintMode.ShowFileMenu, CType(-1, LlBoxType), "", False, "")
        Catch ex As Exception
            ' Errors are shown as an information box with the message only, without a stack trace,
            ' and are then swallowed.
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the print data and opens the List &amp; Label designer on Vorlagedatei. Every
    ''' "Vorlage" menu handler except the table of contents comes through here.
    ''' </summary>
    Private Sub Design_18599_WB(ByVal Vorlagedatei As String)
        ' The list from GetGeneric_Druck_18599_WB is fetched fresh on each design call, so the
        ' designer sees the form's current data.
        Dim Liste_Druck As List(Of Class_Druck_18599_WB) = GetGeneric_Druck_18599_WB()
        ' An empty data member binds the list itself as the root source. This binding and the
        ' fetch above run outside the Try, so failures here are not caught by this method.
        Me.ListLabel.SetDataBinding(Liste_Druck, String.Empty)
        ' AsVariables exposes the bound top-level objects as report variables rather than as a
        ' table, which suits templates that print single-record sections.
        Me.ListLabel.AutoMasterMode = combit.Reporting.LlAutoMasterMode.AsVariables
        Try
            Me.ListLabel.LicensingInfo = List_Label_Lizenz

            ' Opens the designer for a list project on the given template file, with "0" as the
            ' title argument and False for the last argument. The licence is assigned just before
            ' this call.
            Me.ListLabel.Design("0", LlProject.List, Vorlagedatei, False)
        Catch ex As Exception
            ' Designer errors are shown as an information box with the message only, and the
            ' method then returns normally.
            MessageBox.Show("Information: " & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

End Class
