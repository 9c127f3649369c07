' Enables and disables groups of input controls on the export form based on the user's combo box
' and check box choices, and adds up monthly results to a yearly total. Each handler first puts
' its dependent label, input and unit controls into a known state. It then enables them only for
' the matching selection, so switching choices never leaves an earlier group active. Combo choices
' are read through their item data rather than their position, so the numbers tested in the Select
' Case blocks depend on how the lists are filled. The storage capacity field depends on three
' generation check boxes at once, and each of their handlers re-evaluates the same combined
' condition.
Imports Infragistics.Win
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form_Export_KfW
    Inherits System.Windows.Forms.Form

#Region "Allgemein"

    ''' <summary>
    ''' Enables at most one of two Soforthilfe inputs according to the applicant type's item data: 5
    ''' unlocks the housing stock combo, 6 unlocks the dwelling count, and any other value leaves
    ''' both disabled. Because the item data is tested rather than the index, reordering the list
    ''' entries keeps this working as long as each entry keeps its item data.
    ''' </summary>
    Private Sub Combo_Art_Antragsteller_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Art_Antragsteller.SelectedIndexChanged

        '----------------------------------------------------------------------------------------------------------------------------------------------
        '                                                     Soforthilfe                                            
        '----------------------------------------------------------------------------------------------------------------------------------------------

        Label_Anzahl_Wohnungen.Enabled = False
        Text_Anzahl_Wohnungen.Enabled = False
        Hinweis_Anzahl_Wohnungen.Enabled = False


        Label_Wohnungsbestand.Enabled = False
        Combo_Wohnungsbestand.Enabled = False
        Hinweis_Wohnungsbestand.Enabled = False


        Select Case VB6.GetItemData(Combo_Art_Antragsteller, Combo_Art_Antragsteller.SelectedIndex)

            Case 5 'Wohnungsunternehmen
                Label_Wohnungsbestand.Enabled = True
                Combo_Wohnungsbestand.Enabled = True
                Hinweis_Wohnungsbestand.Enabled = True

            Case 6 'Wohnungseigentümergemeinschaft (WEG)  
                Label_Anzahl_Wohnungen.Enabled = True
                Text_Anzahl_Wohnungen.Enabled = True
                Hinweis_Anzahl_Wohnungen.Enabled = True


        End Select

    End Sub
#End Region

#Region "Jahressumme"
    ''' <summary>
    ''' Adds the twelve monthly fields of one result record in calendar order and returns the total
    ''' as Single. Example: 100 in each month from January to December gives 1200. Single holds
    ''' roughly seven significant digits, so very large yearly totals come back rounded.
    ''' </summary>
    Public Function Jahressumme(Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + _
        Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function



#End Region

#Region "GUI einstellen"
    ''' <summary>
    ''' Unlocks the differentiated thermal bridge value only when the selected item's data is 0;
    ''' every other selection leaves label, input and unit disabled. It uses the same
    ''' reset-then-enable pattern as the applicant-type handler.
    ''' </summary>
    Private Sub Combo_Waermebrueckenansatz_Pauschalerwert_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndexChanged

        Label_Waermebrueckenansatz_Differenzierterwert.Enabled = False
        Text_Waermebrueckenansatz_Differenzierterwert.Enabled = False
        Einheit_Waermebrueckenansatz_Differenzierterwert.Enabled = False


        Select Case VB6.GetItemData(Combo_Waermebrueckenansatz_Pauschalerwert, Combo_Waermebrueckenansatz_Pauschalerwert.SelectedIndex)

            Case 0
                Label_Waermebrueckenansatz_Differenzierterwert.Enabled = True
                Text_Waermebrueckenansatz_Differenzierterwert.Enabled = True
                Einheit_Waermebrueckenansatz_Differenzierterwert.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Handles both solar check boxes, so it ignores the sender and recomputes every dependent
    ''' control from the current state of both boxes. The result is the same whichever box was
    ''' clicked and in whatever order. Each coverage share follows only its own check box.
    ''' </summary>
    Private Sub Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.CheckedChanged, Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.CheckedChanged
        If Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = True Then
            Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Enabled = True
            Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Enabled = True
            Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Enabled = True
        Else
            Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Enabled = False
            Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Enabled = False
            Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Enabled = False
        End If

        If Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = True Then
            Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Enabled = True
            Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Enabled = True
            Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Enabled = True
        Else
            Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Enabled = False
            Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Enabled = False
            Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Enabled = False
        End If

        ' Collector type, collector size, heat output, circuit temperature and the simulation
        ' check box serve both uses, so they stay enabled while at least one of the two boxes is
        ' ticked. Example: unticking hot water while heating support is still ticked keeps them
        ' all available.
        If Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Checked = True Or Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Checked = True Then
            Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.Enabled = True
            Label_Solarthermischeanlage_Kollektoren_Kollektorenart.Enabled = True
            Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.Enabled = True
            Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Enabled = True
            Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Enabled = True
            Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Enabled = True
            Label_Solarthermischeanlage_Waermeabgabe.Enabled = True
            Text_Solarthermischeanlage_Waermeabgabe.Enabled = True
            Einheit_Solarthermischeanlage_Waermeabgabe.Enabled = True
            Label_Solarthermischeanlage_Heizkreistemperatur.Enabled = True
            Combo_Solarthermischeanlage_Heizkreistemperatur.Enabled = True

        Else
            Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.Enabled = False
            Label_Solarthermischeanlage_Kollektoren_Kollektorenart.Enabled = False
            Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.Enabled = False
            Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Enabled = False
            Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Enabled = False
            Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Enabled = False
            Label_Solarthermischeanlage_Waermeabgabe.Enabled = False
            Text_Solarthermischeanlage_Waermeabgabe.Enabled = False
            Einheit_Solarthermischeanlage_Waermeabgabe.Enabled = False
            Label_Solarthermischeanlage_Heizkreistemperatur.Enabled = False
            Combo_Solarthermischeanlage_Heizkreistemperatur.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Switches the unit and precision of the solar heat output field: item data 0 shows kWh/m²a
    ''' with two decimals, and 1 shows kWh/a with no decimals. Any other value leaves both as they
    ''' were. Only the unit label and decimal places change; the number already entered is not
    ''' rescaled here.
    ''' </summary>
    Private Sub Combo_Berechnungsart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Berechnungsart.SelectedIndexChanged

        Select Case VB6.GetItemData(Combo_Berechnungsart, Combo_Berechnungsart.SelectedIndex)
            Case 0
                Einheit_Solarthermischeanlage_Waermeabgabe.Text = "[kWh/m²a]"
                Text_Solarthermischeanlage_Waermeabgabe.DecimalPlaces = 2
            Case 1
                Einheit_Solarthermischeanlage_Waermeabgabe.Text = "[kWh/a]"
                Text_Solarthermischeanlage_Waermeabgabe.DecimalPlaces = 0

        End Select

    End Sub


    ''' <summary>
    ''' Resets the photovoltaic simulation, annual yield, area and peak power controls to disabled,
    ''' then re-enables all of them when the photovoltaic box is ticked, so unticking it always
    ''' locks the whole group.
    ''' </summary>
    Private Sub Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.CheckedChanged

        ' Anlagenstromerzeugung
        Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.Enabled = False
        Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Enabled = False
        Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Enabled = False
        Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Enabled = False
        Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Enabled = False
        Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Enabled = False
        Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Enabled = False
        Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Enabled = False
        Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Enabled = False
        Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Enabled = False
        If Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = True Then
            Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.Enabled = True
            Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Enabled = True
            Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Enabled = True
            Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Enabled = True
            Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Enabled = True
            Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Enabled = True
            Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Enabled = True
            Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Enabled = True
            Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Enabled = True
            Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Enabled = True
        End If

        ' The storage capacity field is shared by all three generation types, so it stays enabled
        ' while any of the photovoltaic, wind or KWK boxes is ticked. The wind and KWK handlers
        ' repeat this exact condition, and whichever handler runs last decides the state, so all
        ' three copies must stay identical. Example: with photovoltaic and KWK ticked, unticking
        ' photovoltaic leaves KWK ticked, and the field stays enabled.
        If Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = True Or Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Checked = True Or Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Checked = True Then
            Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = True
            Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = True
            Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = True
        Else
            Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
            Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
            Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Disables the wind annual yield controls, re-enables them while the wind box is ticked, and
    ''' then applies the shared storage capacity rule.
    ''' </summary>
    Private Sub Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.CheckedChanged

        ' Anlagenstromerzeugung
        Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Enabled = False
        Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Enabled = False
        Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Enabled = False
        If Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Checked = True Then

            Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Enabled = True
            Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Enabled = True
            Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Enabled = True
        End If

        ' This is the same three-way condition as in the photovoltaic handler; keep them in step.
        If Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = True Or Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Checked = True Or Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Checked = True Then

            Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = True
            Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = True
            Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = True
        Else
            Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
            Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
            Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Disables the KWK annual yield controls, re-enables them while the KWK box is ticked, and
    ''' then applies the shared storage capacity rule.
    ''' </summary>
    Private Sub Check_Anlagenstromerzeugung_KWKanlage_vorhanden_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Anlagenstromerzeugung_KWKanlage_vorhanden.CheckedChanged

        Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Enabled = False
        Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Enabled = False
        Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Enabled = False
        If Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Checked = True Then

            Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Enabled = True
            Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Enabled = True
            Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Enabled = True
        End If

        ' This is the same three-way condition as in the photovoltaic and wind handlers; keep them
        ' in step.
        If Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Checked = True Or Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Checked = True Or Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Checked = True Then
            Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = True
            Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = True
            Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = True
        Else
            Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
            Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
            Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
        End If


    End Sub

#End Region

#Region "Tooltip"

    ''' <summary>
    ''' Attaches hover hints through SetUpToolTip to both the label and the input of each
    ''' Soforthilfe field, passing identical title and texts per pair so either control shows the
    ''' same hint. The texts describe when each field is active and, for the dwelling count, the
    ''' accepted range of 1 to 9,999. Nothing links them to the enabling rules in the applicant-type
    ''' handler, so changing either one means updating the other by hand.
    ''' </summary>
    Private Sub ToolTip_setzen()

        ' Allgemeines
        SetUpToolTip(UltraToolTipManager1, Label_Anzahl_Wohnungen, "Soforthilfe", "Nur bei Wohnungseigentümergemeinschaft (WEG) aktiv.", "Wertebereich: 1 bis 9.999")
        SetUpToolTip(UltraToolTipManager1, Text_Anzahl_Wohnungen, "Soforthilfe", "Nur bei Wohnungseigentümergemeinschaft (WEG) aktiv.", "Wertebereich: 1 bis 9.999")

        SetUpToolTip(UltraToolTipManager1, Label_Wohnungsbestand, "Soforthilfe", "Nur bei Vermieter (ohne ETW) aktiv.")
        SetUpToolTip(UltraToolTipManager1, Combo_Wohnungsbestand, "Soforthilfe", "Nur bei Vermieter (ohne ETW) aktiv.")

    End Sub
#End Region

End Class
