' Fills the zone detail form from one zone record when the form loads. The Load handler reads the
' element of VB_Zonen chosen by VB_Nummer_Zonen. It writes that record's numbers and flags into
' text boxes and check boxes, and in each combo box it selects the entry whose item data equals
' the code stored in the record. The caller must set VB_Nummer_Zonen before showing the form,
' because nothing here picks the record. The combo lists must also be filled before Load runs, or
' the matching loops have no items to compare against.
Imports DLL_Structure.Class_Structure
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Projekt_18599_NWB_MZM_Zone_Detail
    Inherits System.Windows.Forms.Form

#Region "Load / Unload"

    ''' <summary>
    ''' Runs once when the form first loads and only copies record values into controls; nothing is
    ''' written back to the record here. The steps run in a fixed order, so when one step throws,
    ''' every control it would have set after that point keeps its designer default.
    ''' </summary>
    Private Sub Form_Zonen_Detail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Inside the With block every leading dot refers to this one record, so the index is
            ' read only once. An index outside the bounds of VB_Zonen throws before any control is
            ' set and goes straight to the Catch.
            With VB_Zonen(VB_Nummer_Zonen)
                Text_Bezeichnung.Text = .Bezeichnung
                CheckAktiv.Checked = .Aktiv
                ' FormatNumber without a digit count formats in the current regional style, so the
                ' same area can read differently on machines with different number settings.
                Text_Bruttoflaeche.Text = FormatNumber(.Bruttoflaeche)
                Text_Nettoflaeche.Text = FormatNumber(.Nettoflaeche)
                Text_Nutzflaeche.Text = FormatNumber(.Nutzflaeche)
                Text_Bruttovolumen.Text = FormatNumber(.Bruttovolumen)
                Text_Lueftungsvolumen.Text = FormatNumber(.Lueftungsvolumen)

                Check_Flaeche_Volumen.Checked = .Flaeche_Volumen_durch_Raum

                ' The loop counter is declared once and reused by every matching loop below; it
                ' serves both as the position passed to GetItemData and as the value written to
                ' SelectedIndex.
                Dim i As Single
                ' Each matching loop visits every item and compares that item's data value with
                ' the stored code. The loop has no early exit, so if two items carry the same code
                ' the later one ends up selected. If no item matches, the combo keeps whatever
                ' selection it already had, and the code is not shown.
                For i = 0 To Auswahl_Nutzungsprofil_Normal.Items.Count - 1
                    If (GetItemData(Auswahl_Nutzungsprofil_Normal, i) = .Nutzungsprofil_Normal_Nr) Then
                        Auswahl_Nutzungsprofil_Normal.SelectedIndex = i
                    End If
                Next i

                For i = 0 To Auswahl_Nutzungsprofil_WE.Items.Count - 1
                    If (GetItemData(Auswahl_Nutzungsprofil_WE, i) = .Nutzungsprofil_WE_Nr) Then
                        Auswahl_Nutzungsprofil_WE.SelectedIndex = i
                    End If
                Next i

                ' The outside air flow, occupancy, heat gain, window ventilation and wind
                ' shielding combos below follow the same matching pattern, each against its own
                ' field of the record.
                For i = 0 To Auswahl_Mindestaussenluftvolumenstrom.Items.Count - 1
                    If (GetItemData(Auswahl_Mindestaussenluftvolumenstrom, i) = .Mindestaussenluftvolumenstrom) Then
                        Auswahl_Mindestaussenluftvolumenstrom.SelectedIndex = i
                    End If
                Next i

                For i = 0 To Auswahl_Personenbelegung.Items.Count - 1
                    If (GetItemData(Auswahl_Personenbelegung, i) = .Personenbelegung) Then
                        Auswahl_Personenbelegung.SelectedIndex = i
                    End If
                Next i


                ' The person count is shown with zero decimals, so a stored 12.6 appears as "13".
                Text_Anzahl_Personen.Text = FormatNumber(.Anzahl_Personen, 0)

                For i = 0 To Auswahl_Waermezufuhr.Items.Count - 1
                    If (GetItemData(Auswahl_Waermezufuhr, i) = .Waermezufuhr) Then
                        Auswahl_Waermezufuhr.SelectedIndex = i
                    End If
                Next i


                For i = 0 To Auswahl_Fensterlueftung_Art.Items.Count - 1
                    If (GetItemData(Auswahl_Fensterlueftung_Art, i) = .Fensterlueftung_Art) Then
                        Auswahl_Fensterlueftung_Art.SelectedIndex = i
                    End If
                Next i

                Check_Fassaden_Wind.Checked = .Fassaden_Wind


                For i = 0 To Auswahl_Windabschirmungsklasse.Items.Count - 1
                    If (GetItemData(Auswahl_Windabschirmungsklasse, i) = .Windabschirmungsklasse) Then
                        Auswahl_Windabschirmungsklasse.SelectedIndex = i
                    End If
                Next i
                Check_Dichtheitspruefung_erfolgt.Checked = .Dichtheitspruefung_erfolgt

                ' The tightness class combo and the numeric tightness value next to it are loaded
                ' as separate fields. Selecting a class here does not derive the value shown below
                ' it.
                For i = 0 To Auswahl_Einstufung_der_Dichtheit.Items.Count - 1
                    If (GetItemData(Auswahl_Einstufung_der_Dichtheit, i) = .Einstufung_der_Dichtheit) Then
                        Auswahl_Einstufung_der_Dichtheit.SelectedIndex = i
                    End If
                Next i

                ' One decimal place is used here, so a stored 2.46 is displayed as "2.5".
                Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(.Einstufung_der_Dichtheit_Wert, 1)

                Check_Luftaustausch_vorhanden.Checked = .Luftaustausch_vorhanden
                ' The zone chosen for air exchange is loaded whether or not the check box above is
                ' ticked, so the stored selection survives while the option is switched off.
                For i = 0 To Auswahl_Luftaustausch_Zone.Items.Count - 1
                    If (GetItemData(Auswahl_Luftaustausch_Zone, i) = .Luftaustausch_Zone) Then
                        Auswahl_Luftaustausch_Zone.SelectedIndex = i
                    End If
                Next i

                Text_Zuluftvolumen.Text = FormatNumber(.Luftaustausch_Zuluftvolumen_Wert)
                Text_Abluftvolumen.Text = FormatNumber(.Luftaustausch_Abluftvolumen_Wert)


                For i = 0 To Auswahl_Bauart.Items.Count - 1
                    If (GetItemData(Auswahl_Bauart, i) = .Bauart) Then
                        Auswahl_Bauart.SelectedIndex = i
                    End If
                Next i
                Text_Bauart_Wert.Text = FormatNumber(.Bauart_Wert)

                Text_Laenge.Text = FormatNumber(.Laenge)
                Text_Breite.Text = FormatNumber(.Breite)
                Text_Hoehe.Text = FormatNumber(.Hoehe)
                Text_Geschosse.Text = FormatNumber(.Geschosse)
                Text_Sohlenumfang.Text = FormatNumber(.Sohlenumfang)


                For i = 0 To Auswahl_Raum_Solltemperatur.Items.Count - 1
                    If (GetItemData(Auswahl_Raum_Solltemperatur, i) = .Raum_Solltemperatur) Then
                        Auswahl_Raum_Solltemperatur.SelectedIndex = i
                    End If
                Next i

                For i = 0 To Auswahl_Nachtabschaltung_Nutzungstage.Items.Count - 1
                    If (GetItemData(Auswahl_Nachtabschaltung_Nutzungstage, i) = .Nachtabschaltung_Nutzungstage) Then
                        Auswahl_Nachtabschaltung_Nutzungstage.SelectedIndex = i
                    End If
                Next i

                For i = 0 To Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Items.Count - 1
                    If (GetItemData(Auswahl_Nachtabschaltung_Nicht_Nutzungstage, i) = .Nachtabschaltung_Nicht_Nutzungstage) Then
                        Auswahl_Nachtabschaltung_Nicht_Nutzungstage.SelectedIndex = i
                    End If
                Next i

                For i = 0 To Auswahl_RichtwerteWW_Nutzung.Items.Count - 1
                    If (GetItemData(Auswahl_RichtwerteWW_Nutzung, i) = .RichtwerteWW_Nutzung) Then
                        Auswahl_RichtwerteWW_Nutzung.SelectedIndex = i
                    End If
                Next i

                For i = 0 To Auswahl_RichtwerteWW_Bezug.Items.Count - 1
                    If (GetItemData(Auswahl_RichtwerteWW_Bezug, i) = .RichtwerteWW_Bezug) Then
                        Auswahl_RichtwerteWW_Bezug.SelectedIndex = i
                    End If
                Next i

                ' The hot water reference values and the sanitary dimensions below are assigned
                ' without FormatNumber. They appear as the plain string conversion of the stored
                ' value, with no fixed decimals or digit grouping.
                Text_Menge_Nutzungsbezug.Text = .RichtwerteWW_Menge_Nutzungsbezug

                Check_Bezugsflaeche_Aktiv.Checked = .RichtwerteWW_Bezugsflaeche_Aktiv
                Text_Bezugsflaeche_Wert.Text = .RichtwerteWW_Bezugsflaeche

                Text_Nettogrundflaeche_San.Text = .Nettoflaeche_San
                Text_Laenge_San.Text = .Laenge_San
                Text_Hoehe_San.Text = .Hoehe_San
                Text_Anzahl_Geschosse_San.Text = .Geschosse_San

                For i = 0 To Auswahl_Konditonierung.Items.Count - 1
                    If (GetItemData(Auswahl_Konditonierung, i) = .Konditonierung) Then
                        Auswahl_Konditonierung.SelectedIndex = i
                    End If
                Next i

                ' Each weekend switch is copied one to one from its own Boolean field. These lines
                ' do not enable or disable one another.
                Check_Wochenendnutzung.Checked = .Wochenendnutzung
                Check_WE_Luftaufbereitung.Checked = .Luftaufbereitung_WE_eingeschaltet
                Check_WE_Beleuchtung.Checked = .Beleuchtung_WE_eingeschaltet
                Check_WE_Heizung.Checked = .Heizung_WE_eingeschaltet
                Check_WE_Klima.Checked = .Klima_WE_eingeschaltet
                Check_WE_Warmwasser.Checked = .Warmwasser_WE_eingeschaltet
                Check_WE_KWK.Checked = .KWK_WE_eingeschaltet

                For i = 0 To Auswahl_Beleuchtung_1.Items.Count - 1
                    If (GetItemData(Auswahl_Beleuchtung_1, i) = .Beleuchtung_Nr) Then
                        Auswahl_Beleuchtung_1.SelectedIndex = i
                    End If
                Next i

                ' The five hot water combos map in order to Warmwasser_Nr(0) through
                ' Warmwasser_Nr(4). The matching shares at Text_Anteil_Warmwasser_1 to _5 use the
                ' same index order, so slot 3 of both arrays describes the third system.
                For i = 0 To Auswahl_Warmwasser_1.Items.Count - 1
                    If (GetItemData(Auswahl_Warmwasser_1, i) = .Warmwasser_Nr(0)) Then
                        Auswahl_Warmwasser_1.SelectedIndex = i
                    End If
                Next i
                For i = 0 To Auswahl_Warmwasser_2.Items.Count - 1
                    If (GetItemData(Auswahl_Warmwasser_2, i) = .Warmwasser_Nr(1)) Then
                        Auswahl_Warmwasser_2.SelectedIndex = i
                    End If
                Next i
                For i = 0 To Auswahl_Warmwasser_3.Items.Count - 1
                    If (GetItemData(Auswahl_Warmwasser_3, i) = .Warmwasser_Nr(2)) Then
                        Auswahl_Warmwasser_3.SelectedIndex = i
                    End If
                Next i
                For i = 0 To Auswahl_Warmwasser_4.Items.Count - 1
                    If (GetItemData(Auswahl_Warmwasser_4, i) = .Warmwasser_Nr(3)) Then
                        Auswahl_Warmwasser_4.SelectedIndex = i
                    End If
                Next i
                For i = 0 To Auswahl_Warmwasser_5.Items.Count - 1
                    If (GetItemData(Auswahl_Warmwasser_5, i) = .Warmwasser_Nr(4)) Then
                        Auswahl_Warmwasser_5.SelectedIndex = i
                    End If
                Next i

                ' The heating combos use the same scheme: Heizung_Nr(0) to Heizung_Nr(4) fill
                ' Auswahl_Heizung_1 to _5, paired by index with Heizung_Anteil below.
                For i = 0 To Auswahl_Heizung_1.Items.Count - 1
                    If (GetItemData(Auswahl_Heizung_1, i) = .Heizung_Nr(0)) Then
                        Auswahl_Heizung_1.SelectedIndex = i
                    End If
                Next i
                For i = 0 To Auswahl_Heizung_2.Items.Count - 1
                    If (GetItemData(Auswahl_Heizung_2, i) = .Heizung_Nr(1)) Then
                        Auswahl_Heizung_2.SelectedIndex = i
                    End If
                Next i
                For i = 0 To Auswahl_Heizung_3.Items.Count - 1
                    If (GetItemData(Auswahl_Heizung_3, i) = .Heizung_Nr(2)) Then
                        Auswahl_Heizung_3.SelectedIndex = i
                    End If
                Next i
                For i = 0 To Auswahl_Heizung_4.Items.Count - 1
                    If (GetItemData(Auswahl_Heizung_4, i) = .Heizung_Nr(3)) Then
                        Auswahl_Heizung_4.SelectedIndex = i
                    End If
                Next i
                For i = 0 To Auswahl_Heizung_5.Items.Count - 1
                    If (GetItemData(Auswahl_Heizung_5, i) = .Heizung_Nr(4)) Then
                        Auswahl_Heizung_5.SelectedIndex = i
                    End If
                Next i


                For i = 0 To Auswahl_Luftaufbereitung_1.Items.Count - 1
                    If (GetItemData(Auswahl_Luftaufbereitung_1, i) = .Luftaufbereitung_Nr) Then
                        Auswahl_Luftaufbereitung_1.SelectedIndex = i
                    End If
                Next i

                For i = 0 To Auswahl_Klima_1.Items.Count - 1
                    If (GetItemData(Auswahl_Klima_1, i) = .Klima_Nr) Then
                        Auswahl_Klima_1.SelectedIndex = i
                    End If
                Next i

                ' The KWK selection is loaded before the tab visibility check below. The combo
                ' therefore holds the record's value even when its tab ends up hidden.
                For i = 0 To Auswahl_KWK_1.Items.Count - 1
                    If (GetItemData(Auswahl_KWK_1, i) = .KWK_Nr) Then
                        Auswahl_KWK_1.SelectedIndex = i
                    End If
                Next i

                ' This check depends on the registration flag, not on the zone record. When the
                ' KWK supply area is not registered, the tab named "KWK" is hidden, and the lookup
                ' by that key requires the tab to exist in UltraTabControl2.
                If VB_Version.Registrierung.Versorgungsbereich_KWK = False Then
                    UltraTabControl2.Tabs("KWK").Visible = False
                End If

                ' Each share text box is paired with the system combo of the same number set
                ' above. Like the hot water values, the shares are shown as plain string
                ' conversions.
                Text_Anteil_Beleuchtung_1.Text = .Beleuchtung_Anteil
                Text_Anteil_Warmwasser_1.Text = .Warmwasser_Anteil(0)
                Text_Anteil_Warmwasser_2.Text = .Warmwasser_Anteil(1)
                Text_Anteil_Warmwasser_3.Text = .Warmwasser_Anteil(2)
                Text_Anteil_Warmwasser_4.Text = .Warmwasser_Anteil(3)
                Text_Anteil_Warmwasser_5.Text = .Warmwasser_Anteil(4)
                Text_Anteil_Heizung_1.Text = .Heizung_Anteil(0)
                Text_Anteil_Heizung_2.Text = .Heizung_Anteil(1)
                Text_Anteil_Heizung_3.Text = .Heizung_Anteil(2)
                Text_Anteil_Heizung_4.Text = .Heizung_Anteil(3)
                Text_Anteil_Heizung_5.Text = .Heizung_Anteil(4)
                Text_Anteil_Luftaufbereitung_1.Text = .Luftaufbereitung_Anteil
                Text_Anteil_Klima_1.Text = .Klima_Anteil

                ' The heat source settings come in groups: a normal-use switch, a weekend switch
                ' and a weekend value for persons, devices and material transport. The weekend
                ' value is loaded even when its switch is off.
                Check_Aktiv_WQ_Personen_Normal.Checked = .Berechnung_Aktiv_Personen_Normal
                Check_Aktiv_WQ_Personen_WE.Checked = .Berechnung_Aktiv_Personen_WE
                Text_Wert_WQ_Personen_WE.Text = .Berechnung_Aktiv_Personen_WE_Wert
                Check_Aktiv_WQ_Geraete_Normal.Checked = .Berechnung_Aktiv_Geraete_Normal
                Check_Aktiv_WQ_Geraete_WE.Checked = .Berechnung_Aktiv_Geraete_WE
                Text_Wert_WQ_Geraete_WE.Text = .Berechnung_Aktiv_Geraete_WE_Wert
                Check_Aktiv_WQ_Stofftransport_Normal.Checked = .Berechnung_Aktiv_Stofftransport_Normal
                Check_Aktiv_WQ_Stofftransport_WE.Checked = .Berechnung_Aktiv_Stofftransport_WE
                Text_Wert_WQ_Stofftransport_WE.Text = .Berechnung_Aktiv_Stofftransport_WE_Wert
                Check_Aktiv_Mindestaussenluftvolumenstrom_WE.Checked = .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE

            End With


        Catch ex As Exception
            ' Any failure in the block, such as a bad record index or a value that cannot be
            ' converted, is shown as a message box with the exception text and stack trace. After
            ' that the form still opens, with only the controls set before the failure filled.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try


    End Sub

#End Region

End Class
