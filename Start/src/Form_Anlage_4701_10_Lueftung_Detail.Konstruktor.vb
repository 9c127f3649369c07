' Sets up the detail form for ventilation systems. After the designer has created the controls,
' the constructor applies the visual style chosen by VB_Version.Optik to the form, its tab
' controls and its group boxes. It then fills every selection list and sets every caption from
' My.Settings entries passed through MySprache. Each list entry is paired with an ItemData value
' through VB6.SetItemData, so code reading a selection can use that number instead of the list
' position. In most lists the two are equal, but not in the calculation-method list or the
' energy-carrier lists. Setup errors are caught and shown in a message box rather than passed to
' the caller.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility


Partial Public Class Form_Anlage_4701_10_Lueftung_Detail
    Inherits System.Windows.Forms.Form

	'UPGRADE_WARNING: Für 'Sofortbeenden' wurde ein neuer Anfangswert angegeben. Klicken Sie hier, um weitere Informationen zu erhalten: 'ms-help://MS.VSCC.v98/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
	Dim Sofortbeenden As Single = 0
	
	''' <summary>
	''' Builds a ready-to-show form instance. The controls exist only after InitializeComponent, so
	''' every styling, list and caption step below must come after that call.
	''' </summary>
	Public Sub New()
		
		' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
		
		' Everything after InitializeComponent sits in one Try block. The first exception skips
		' all remaining setup steps, so the form can open with some lists empty or some captions
		' unset, while the constructor still returns normally.
		Try

            ' The form background comes first, then the four tab controls, then the ten group
            ' boxes. Each call gets the same VB_Version.Optik value, so all these controls share
            ' one style setting.
            FormHintergrundFarbe(VB_Version.Optik, Me)
            TabStyle(VB_Version.Optik, UltraTabControl)
            TabStyle(VB_Version.Optik, UltraTabControl_Allgemein)
            TabStyle(VB_Version.Optik, UltraTabControl_Detailwerte)
            TabStyle(VB_Version.Optik, UltraTabControl_Herstellerwerte)
            GroupBoxStyle(VB_Version.Optik, Frame_Berechnungsverfahren)
            GroupBoxStyle(VB_Version.Optik, Frame_Allgemein)
            GroupBoxStyle(VB_Version.Optik, Frame_Detailwerte_WRG)
            GroupBoxStyle(VB_Version.Optik, Frame_Detailwerte_WP)
            GroupBoxStyle(VB_Version.Optik, Frame_Detailwerte_HR)
            GroupBoxStyle(VB_Version.Optik, Frame_Detailwerte_Ventilator)
            GroupBoxStyle(VB_Version.Optik, Frame_Herstellerwerte_Allgemein)
            GroupBoxStyle(VB_Version.Optik, Frame_Herstellerwerte_WRG)
            GroupBoxStyle(VB_Version.Optik, Frame_Herstellerwerte_WP)
            GroupBoxStyle(VB_Version.Optik, Frame_Herstellerwerte_HR)

            '+++++++ Listenauswahlfelder beschriften und füllen


            With Auswahl_Lueftung_Berechnungsverfahren
                ' Each list follows the same pattern: Add appends an entry at the next position,
                ' then SetItemData attaches a number to that position. The SetItemData call must
                ' follow its Add, because the position it names has to exist already.
                .Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
                VB6.SetItemData(Auswahl_Lueftung_Berechnungsverfahren, 0, 0)
                .Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
                VB6.SetItemData(Auswahl_Lueftung_Berechnungsverfahren, 1, 1)
                ' The third entry uses the settings text numbered 4 and receives ItemData 3, not
                ' 2. Selecting position 2 therefore yields the value 3, so code reading this list
                ' must use ItemData rather than SelectedIndex.
                .Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
                VB6.SetItemData(Auswahl_Lueftung_Berechnungsverfahren, 2, 3)
            End With

            With Auswahl_Lueftung_Anlagenluftwechsel
                ' The air-change values are display strings with a comma as the decimal mark, not
                ' numbers. Their ItemData is the list position, 0 to 6. For example, "0,7" sits at
                ' position 3 and carries 3, so the numeric value has to be taken from the text,
                ' not from ItemData.
                .Items.Add("0,4")
                VB6.SetItemData(Auswahl_Lueftung_Anlagenluftwechsel, 0, 0)
                .Items.Add("0,5")
                VB6.SetItemData(Auswahl_Lueftung_Anlagenluftwechsel, 1, 1)
                .Items.Add("0,6")
                VB6.SetItemData(Auswahl_Lueftung_Anlagenluftwechsel, 2, 2)
                .Items.Add("0,7")
                VB6.SetItemData(Auswahl_Lueftung_Anlagenluftwechsel, 3, 3)
                .Items.Add("0,8")
                VB6.SetItemData(Auswahl_Lueftung_Anlagenluftwechsel, 4, 4)
                .Items.Add("0,9")
                VB6.SetItemData(Auswahl_Lueftung_Anlagenluftwechsel, 5, 5)
                .Items.Add("1,0")
                VB6.SetItemData(Auswahl_Lueftung_Anlagenluftwechsel, 6, 6)
            End With

            With Auswahl_Lueftung_Waermebereitstellungsgrad
                ' As with the air-change list, ItemData is only the position: "0,6" carries 0 and
                ' "0,8" carries 1.
                .Items.Add("0,6")
                VB6.SetItemData(Auswahl_Lueftung_Waermebereitstellungsgrad, 0, 0)
                .Items.Add("0,8")
                VB6.SetItemData(Auswahl_Lueftung_Waermebereitstellungsgrad, 1, 1)
            End With

            With Auswahl_Lueftung_Versorgung
                .Items.Add(MySprache(My.Settings.Beschriftung_Zentral))
                VB6.SetItemData(Auswahl_Lueftung_Versorgung, 0, 0)
                .Items.Add(MySprache(My.Settings.Beschriftung_Dezentral))
                VB6.SetItemData(Auswahl_Lueftung_Versorgung, 1, 1)
            End With

            With Auswahl_Lueftung_Ventilator
                ' "DC" and "AC" are fixed texts that are not taken from settings, so they stay the
                ' same whatever MySprache returns.
                .Items.Add("DC")
                VB6.SetItemData(Auswahl_Lueftung_Ventilator, 0, 0)
                .Items.Add("AC")
                VB6.SetItemData(Auswahl_Lueftung_Ventilator, 1, 1)
            End With

            With Auswahl_Lueftung_Waermeverlust
                .Items.Add(MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle))
                VB6.SetItemData(Auswahl_Lueftung_Waermeverlust, 0, 0)
                ' The entries for positions 1 and 2 are built by joining two settings texts, for
                ' example the outside-hull text followed by " (", the roof text and ")". Both
                ' entries share the same first part and differ only in the part inside the
                ' brackets.
                .Items.Add(MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle) & " (" & MySprache(My.Settings.Beschriftung_Dach) & ")")
                VB6.SetItemData(Auswahl_Lueftung_Waermeverlust, 1, 1)
                .Items.Add(MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle) & " (" & MySprache(My.Settings.Beschriftung_Keller) & ")")
                VB6.SetItemData(Auswahl_Lueftung_Waermeverlust, 2, 2)
            End With

            With Auswahl_Lueftung_Auslegungstemperatur
                ' The temperatures are fixed display texts. ItemData 0 stands for the first entry
                ' and 1 for the second, not for the degrees.
                .Items.Add("35°C")
                VB6.SetItemData(Auswahl_Lueftung_Auslegungstemperatur, 0, 0)
                .Items.Add("45°C")
                VB6.SetItemData(Auswahl_Lueftung_Auslegungstemperatur, 1, 1)
            End With

            With Auswahl_Lueftung_Anordnung
                .Items.Add(MySprache(My.Settings.Beschriftung_Luftauslaesse_Aussenwandbereich))
                VB6.SetItemData(Auswahl_Lueftung_Anordnung, 0, 0)
                .Items.Add(MySprache(My.Settings.Beschriftung_Luftauslaesse_Innenwandbereich))
                VB6.SetItemData(Auswahl_Lueftung_Anordnung, 1, 1)
            End With

            With Auswahl_Lueftung_Regelung
                .Items.Add(MySprache(My.Settings.Beschriftung_Regelung_mit_Einzelraumregelung))
                VB6.SetItemData(Auswahl_Lueftung_Regelung, 0, 0)
                .Items.Add(MySprache(My.Settings.Beschriftung_Regelung_ohne_Einzelraumregelung_mit_Vorregelung))
                VB6.SetItemData(Auswahl_Lueftung_Regelung, 1, 1)
                .Items.Add(MySprache(My.Settings.Beschriftung_Regelung_ohne_Einzelraumregelung))
                VB6.SetItemData(Auswahl_Lueftung_Regelung, 2, 2)
            End With

            With Auswahl_Lueftung_WP_Typ
                .Items.Add(MySprache(My.Settings.Beschriftung_WP_mit_Trinkwassererwaermung))
                VB6.SetItemData(Auswahl_Lueftung_WP_Typ, 0, 0)
                .Items.Add(MySprache(My.Settings.Beschriftung_WP_ohne_Trinkwassererwaermung))
                VB6.SetItemData(Auswahl_Lueftung_WP_Typ, 1, 1)
            End With

            With Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren
                .Items.Add(MySprache(My.Settings.Beschriftung_Schutz_Einfrieren_1))
                VB6.SetItemData(Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren, 0, 0)
                .Items.Add(MySprache(My.Settings.Beschriftung_Schutz_Einfrieren_2))
                VB6.SetItemData(Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren, 1, 1)
                .Items.Add(MySprache(My.Settings.Beschriftung_Schutz_Einfrieren_3))
                VB6.SetItemData(Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren, 2, 2)
            End With

            ' j walks through the whole primary-energy-factor table, while i counts only the
            ' entries actually added to the lists. Option Strict Off lets these Single values be
            ' passed where SetItemData expects whole numbers.
            Dim j As Single
            Dim i As Single = 0


            ' The For loop includes its upper bound, so table entries 0 through
            ' VB_Anzahl_Primaerenergiefaktoren are all checked.
            For j = 0 To VB_Anzahl_Primaerenergiefaktoren Step 1
                ' Only table entries flagged for display are listed. Hidden entries leave no gap
                ' in the list positions, which is why a separate counter is needed.
                If VB_Konstante.Primaerenergiefaktor(j).Anzeigen = True Then
                    With Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger

                        .Items.Add(VB_Konstante.Primaerenergiefaktor(j).Name)
                        ' Position i is mapped to table index j. For example, if entry 1 is hidden
                        ' and entries 0 and 2 are shown, the list positions 0 and 1 carry ItemData
                        ' 0 and 2. The table index must therefore be read from ItemData, never
                        ' from the position.
                        VB6.SetItemData(Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger, i, j)

                    End With

                    ' The heat-generator list is filled in the same pass as the heat-pump list, so
                    ' both lists always hold the same entries with the same position-to-index
                    ' mapping.
                    With Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger

                        .Items.Add(VB_Konstante.Primaerenergiefaktor(j).Name)
                        VB6.SetItemData(Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger, i, j)

                    End With
                    ' i is advanced only after both lists have received the entry, so the next
                    ' shown entry lands at the same new position in both lists.
                    i = i + 1
                End If
            Next



            With Me
                ' The form's own caption is taken from the Beschriftung_Warmwasser settings entry.
                .Text = MySprache(My.Settings.Beschriftung_Warmwasser)

                Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)

                ' Tabs are looked up by string key. These keys must match the keys defined for the
                ' tabs in the designer. An exception raised here jumps to the Catch and leaves all
                ' later captions unset.
                UltraTabControl.Tabs("Allgemeines").Text = MySprache(My.Settings.Beschriftung_Allgemeines)

                UltraTabControl_Allgemein.Tabs("Allgemeines").Text = MySprache(My.Settings.Beschriftung_Allgemeines)
                ' The general tab control holds the three main pages. The detail and manufacturer
                ' tab controls below hold the sub-pages for WRG, WP, HR and the fan.
                UltraTabControl_Allgemein.Tabs("Detailwerte").Text = MySprache(My.Settings.Beschriftung_Detailwerte)
                UltraTabControl_Allgemein.Tabs("Herstellerwerte").Text = MySprache(My.Settings.Beschriftung_Herstellerwerte)

                UltraTabControl_Detailwerte.Tabs("WRG").Text = MySprache(My.Settings.Beschriftung_WRG)
                UltraTabControl_Detailwerte.Tabs("WP").Text = MySprache(My.Settings.Beschriftung_WP)
                UltraTabControl_Detailwerte.Tabs("HR").Text = MySprache(My.Settings.Beschriftung_HR)
                UltraTabControl_Detailwerte.Tabs("Ventilator").Text = MySprache(My.Settings.Beschriftung_Ventilator)

                UltraTabControl_Herstellerwerte.Tabs("Allgemeines").Text = MySprache(My.Settings.Beschriftung_Allgemeines)
                UltraTabControl_Herstellerwerte.Tabs("WRG").Text = MySprache(My.Settings.Beschriftung_WRG)
                UltraTabControl_Herstellerwerte.Tabs("WP").Text = MySprache(My.Settings.Beschriftung_WP)
                UltraTabControl_Herstellerwerte.Tabs("HR").Text = MySprache(My.Settings.Beschriftung_HR)

                Frame_Berechnungsverfahren.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)
                Frame_Allgemein.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
                Frame_Detailwerte_WRG.Text = MySprache(My.Settings.Beschriftung_WRG)
                Frame_Detailwerte_WP.Text = MySprache(My.Settings.Beschriftung_WP)
                Frame_Detailwerte_HR.Text = MySprache(My.Settings.Beschriftung_HR)
                Frame_Detailwerte_Ventilator.Text = MySprache(My.Settings.Beschriftung_Ventilator)

                Frame_Herstellerwerte_Allgemein.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
                Frame_Herstellerwerte_WRG.Text = MySprache(My.Settings.Beschriftung_WRG)
                Frame_Herstellerwerte_WP.Text = MySprache(My.Settings.Beschriftung_WP)
                Frame_Herstellerwerte_HR.Text = MySprache(My.Settings.Beschriftung_HR)

                Label_Lueftung_Berechnungsverfahren.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)
                Label_Lueftung_Abluftanlage.Text = MySprache(My.Settings.Beschriftung_Lueftung_Abluftanlage)
                Label_Lueftung_WP.Text = MySprache(My.Settings.Beschriftung_Lueftung_WP)
                Label_Lueftung_WRG.Text = MySprache(My.Settings.Beschriftung_Lueftung_WRG)
                Label_Lueftung_HR.Text = MySprache(My.Settings.Beschriftung_Lueftung_HR)

                Label_Lueftung_Anlagenluftwechsel.Text = MySprache(My.Settings.Beschriftung_Anlagenluftwechsel)
                Label_Lueftung_Waermebereitstellungsgrad.Text = MySprache(My.Settings.Beschriftung_Waermebereitstellungsgrad)
                Label_Lueftung_Versorgung.Text = MySprache(My.Settings.Beschriftung_Versorgung)
                Label_Lueftung_Ventilator.Text = MySprache(My.Settings.Beschriftung_Ventilator)
                Label_Lueftung_Auslegungstemperatur.Text = MySprache(My.Settings.Beschriftung_Auslegungstemperatur)
                Label_Lueftung_Waermeverlust.Text = MySprache(My.Settings.Beschriftung_Waermeverlust)
                Label_Lueftung_Anordnung.Text = MySprache(My.Settings.Beschriftung_Anordnung)
                Label_Lueftung_Regelung.Text = MySprache(My.Settings.Beschriftung_Regelung)
                Label_Lueftung_WP_Typ.Text = MySprache(My.Settings.Beschriftung_WP_Typ)

                ' The detail page has its own designation label, which receives the same settings
                ' text as Label_Bezeichnung.
                Label_Detailwert_Lueftung_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
                Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.Text = MySprache(My.Settings.Beschriftung_Frostbetrieb_beruecksichtigt)
                Label_Lueftung_Detailwerte_Schutz_Einfrieren.Text = MySprache(My.Settings.Beschriftung_Schutz_Einfrieren)
                Label_Lueftung_Detailwerte_Grenz_Temperatur.Text = MySprache(My.Settings.Beschriftung_Grenz_Temperatur)
                Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Text = MySprache(My.Settings.Beschriftung_Korrekturfaktor_Laufzeit_Ventilator)
                Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Text = MySprache(My.Settings.Beschriftung_Volumenbezogene_Ventilatorleistung)
                Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.Text = MySprache(My.Settings.Beschriftung_Leistungsbedarf_Regelung_Check)
                Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Text = MySprache(My.Settings.Beschriftung_Leistungsbedarf_Regelung)

                Label_Lueftung_Herstellerwerte_Uebergabe.Text = MySprache(My.Settings.Beschriftung_Uebergabe)
                ' Several labels share one settings entry, such as Beschriftung_Waermeverlust and
                ' Beschriftung_Hilfsenergie. Changing such an entry changes the caption of every
                ' label that uses it.
                Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Text = MySprache(My.Settings.Beschriftung_Waermeverlust)
                Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)
                Label_Lueftung_Herstellerwerte_Verteilung.Text = MySprache(My.Settings.Beschriftung_Verteilung)
                Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Text = MySprache(My.Settings.Beschriftung_Waermeverlust)
                Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)
                Label_Lueftung_Herstellerwerte_Luftwechsel.Text = MySprache(My.Settings.Beschriftung_Luftwechsel)
                Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Text = MySprache(My.Settings.Beschriftung_Luftwechsel_Anlage)
                Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Text = MySprache(My.Settings.Beschriftung_Luftwechsel_Korrektur)

                Label_Lueftung_Herstellerwerte_fg.Text = MySprache(My.Settings.Beschriftung_fg)
                Label_Lueftung_Herstellerwerte_WRG.Text = MySprache(My.Settings.Beschriftung_WRG)
                Label_Lueftung_Herstellerwerte_WRG_Heizarbeit.Text = MySprache(My.Settings.Beschriftung_Heizarbeit)
                Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Text = MySprache(My.Settings.Beschriftung_Aufwandszahl)
                Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)

                Label_Lueftung_Herstellerwerte_WP.Text = MySprache(My.Settings.Beschriftung_WP)
                Label_Lueftung_Herstellerwerte_WP_Heizarbeit.Text = MySprache(My.Settings.Beschriftung_Heizarbeit)
                Label_Lueftung_Herstellerwerte_WP_Aufwandszahl.Text = MySprache(My.Settings.Beschriftung_Aufwandszahl)
                Label_Lueftung_Herstellerwerte_WP_Hilfsenergie.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)
                ' The heat-pump and heat-generator energy-carrier labels use the same caption,
                ' matching the two lists filled from the same table above.
                Label_Lueftung_Herstellerwerte_WP_Energietraeger.Text = MySprache(My.Settings.Beschriftung_Energietraeger)

                Label_Lueftung_Herstellerwerte_HR.Text = MySprache(My.Settings.Beschriftung_HR)
                Label_Lueftung_Herstellerwerte_HR_Heizarbeit.Text = MySprache(My.Settings.Beschriftung_Heizarbeit)
                Label_Lueftung_Herstellerwerte_HR_Aufwandszahl.Text = MySprache(My.Settings.Beschriftung_Aufwandszahl)
                Label_Lueftung_Herstellerwerte_HR_Hilfsenergie.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)
                Label_Lueftung_Herstellerwerte_HR_Energietraeger.Text = MySprache(My.Settings.Beschriftung_Energietraeger)

                Label_Anteil.Text = MySprache(My.Settings.Beschriftung_Anteil)

                Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
                ' The confirm button is named OK but shows the Beschriftung_Speichern text.
                Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

            End With

		Catch ex As Exception

			' The message joins the exception text and the stack trace with "/". The Catch then
			' ends, so the caller still receives a constructed form.
			MsgBox(ex.Message & "/" & ex.StackTrace)

		End Try
		
    End Sub
End Class
