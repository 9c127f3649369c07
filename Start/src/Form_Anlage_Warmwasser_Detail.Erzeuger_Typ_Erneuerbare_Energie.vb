' Keeps a hot-water generator detail form consistent with the chosen generator type and with its
' checkboxes. Choosing a type reads the numeric code stored with the list entry and first disables
' the type-specific labels and inputs. It then shows and enables only the groups whose code range
' matches, and finally recomputes the heat-output fields. Both the type list and the heat-output
' checkbox call one shared helper, so the two handlers apply the same rule. Two checkbox handlers
' switch the renewable-energy inputs for rows 1 and 2, and a focus handler selects a text field's
' contents.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    Private Sub Auswahl_Erzeuger_Typ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_Erzeuger_Typ.SelectedIndexChanged

        Dim Wert As Single
        ' GetItemData returns the code stored with the selected entry, not its list position. The
        ' cases below branch on that code.
        Wert = GetItemData(Auswahl_Erzeuger_Typ, Auswahl_Erzeuger_Typ.SelectedIndex)

        ' Everything is disabled up front, so each case only has to enable its own controls. A
        ' code outside every range, such as 55 or 150, leaves them all disabled and does not
        ' change the frames' visibility.
        Label_Erzeuger_Zone.Enabled = False
        Auswahl_Erzeuger_Zone.Enabled = False

        Label_Gleicher_Erzeuger_Heizung.Enabled = False
        Auswahl_Gleicher_Erzeuger_Heizung.Enabled = False

        Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Enabled = False
        Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Enabled = False

        Label_Erzeuger_WP_Betriebsmodus.Enabled = False
        Auswahl_Erzeuger_WP_Betriebsmodus.Enabled = False

        Label_Erzeuger_WP_Baujahr.Enabled = False
        Auswahl_WP_Baujahr.Enabled = False

        Label_Fernwaerme_Hausstation.Enabled = False
        Auswahl_Fernwaerme_Hausstation.Enabled = False

        Label_Fernwaerme_Daemmklasse.Enabled = False
        Auswahl_Fernwaerme_Daemmklasse.Enabled = False

        Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Enabled = False
        Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Enabled = False

        Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Enabled = False
        Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Enabled = False

        Select Case Wert

            ' Codes 1 to 49 hide both special frames. They enable the zone,
            ' same-generator-as-heating and boiler-control inputs.
            Case 1 To 49

                Frame_Erzeuger_Waermepumpe.Visible = False
                Frame_Erzeuger_Fernwaerme.Visible = False

                Label_Erzeuger_Zone.Enabled = True
                Auswahl_Erzeuger_Zone.Enabled = True

                Label_Gleicher_Erzeuger_Heizung.Enabled = True
                Auswahl_Gleicher_Erzeuger_Heizung.Enabled = True

                Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Enabled = True
                Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Enabled = True

            ' Codes 60 and 61 hide both frames and enable only the zone selection.
            Case 60 To 61

                Frame_Erzeuger_Waermepumpe.Visible = False
                Frame_Erzeuger_Fernwaerme.Visible = False

                Label_Erzeuger_Zone.Enabled = True
                Auswahl_Erzeuger_Zone.Enabled = True

            ' Only code 100 shows the district-heating frame. It enables the station, insulation
            ' class, placement and flow-temperature inputs together with zone and same-generator.
            Case 100

                Frame_Erzeuger_Waermepumpe.Visible = False
                Frame_Erzeuger_Fernwaerme.Visible = True

                Label_Erzeuger_Zone.Enabled = True
                Auswahl_Erzeuger_Zone.Enabled = True


                Label_Fernwaerme_Hausstation.Enabled = True
                Auswahl_Fernwaerme_Hausstation.Enabled = True

                Label_Fernwaerme_Daemmklasse.Enabled = True
                Auswahl_Fernwaerme_Daemmklasse.Enabled = True

                Label_Gleicher_Erzeuger_Heizung.Enabled = True
                Auswahl_Gleicher_Erzeuger_Heizung.Enabled = True

                Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Enabled = True
                Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Enabled = True

                Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Enabled = True
                Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Enabled = True

            ' Codes 125 to 149 show the heat-pump frame and enable zone, operating mode and
            ' construction year.
            Case 125 To 149

                Frame_Erzeuger_Waermepumpe.Visible = True
                Frame_Erzeuger_Fernwaerme.Visible = False

                Select Case Wert

                    ' Code 125 shows the separate construction-year list and hides the general
                    ' one. Any other code in range, such as 130, does the reverse. Operating mode
                    ' is enabled again after this inner block in either case.
                    Case 125

                        Auswahl_WP_Baujahr.Visible = False
                        Auswahl_WP_Baujahr_Luft_Wasser.Visible = True
                        Auswahl_Erzeuger_WP_Betriebsmodus.Enabled = True

                    Case Else

                        Auswahl_WP_Baujahr.Visible = True
                        Auswahl_WP_Baujahr_Luft_Wasser.Visible = False
                        Auswahl_Erzeuger_WP_Betriebsmodus.Enabled = True

                End Select

                Label_Erzeuger_Zone.Enabled = True
                Auswahl_Erzeuger_Zone.Enabled = True

                Label_Erzeuger_WP_Betriebsmodus.Enabled = True
                Auswahl_Erzeuger_WP_Betriebsmodus.Enabled = True

                Label_Erzeuger_WP_Baujahr.Enabled = True
                Auswahl_WP_Baujahr.Enabled = True

        End Select


        ' This runs last so the heat-output fields follow the type just chosen rather than the
        ' previous one.
        Checked_WP_Heizleistung()

    End Sub

    ''' <summary>
    ''' Ticking or clearing the box reapplies the same rule that a type change uses.
    ''' </summary>
    Private Sub Check_WP_Heizleistung_CheckedChanged(sender As Object, e As EventArgs) Handles Check_WP_Heizleistung.CheckedChanged
        Checked_WP_Heizleistung()
    End Sub

    ''' <summary>
    ''' The heat-output label, unit and text box are enabled only when the type code is 125 to 149
    ''' and the box is ticked. For example, a ticked box with code 100 falls to Case Else and stays
    ''' disabled.
    ''' </summary>
    Private Sub Checked_WP_Heizleistung()

        Dim ID As Single
        ID = GetItemData(Auswahl_Erzeuger_Typ, Auswahl_Erzeuger_Typ.SelectedIndex)

        Select Case ID
            Case 125 To 149
                If Check_WP_Heizleistung.Checked = True Then
                    Label_WP_Heizleistung.Enabled = True
                    Einheit_WP_Heizleistung.Enabled = True
                    Text_WP_Heizleistung.Enabled = True
                Else
                    Label_WP_Heizleistung.Enabled = False
                    Einheit_WP_Heizleistung.Enabled = False
                    Text_WP_Heizleistung.Enabled = False
                End If

            Case Else
                Label_WP_Heizleistung.Enabled = False
                Einheit_WP_Heizleistung.Enabled = False
                Text_WP_Heizleistung.Enabled = False
        End Select
    End Sub

#Region "Textfeldbearbeitung"
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter
        Text_Markieren(sender)
    End Sub

    Private Sub Text_Markieren(ByVal sender As Object)
        ' sender is late-bound, so Select and Text are resolved at run time. Any error, for
        ' example from a control without those members, is swallowed and the contents simply stay
        ' unselected.
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Row 1 switches its generator, energy-carrier and assignment lists together with the
    ''' checkbox.
    ''' </summary>
    Private Sub Check_Erneuerbare_Energie_Aktiv_1_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Erneuerbare_Energie_Aktiv_1.CheckedChanged
        If Check_Erneuerbare_Energie_Aktiv_1.Checked = True Then
            Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Enabled = True
            Auswahl_Erneuerbare_Energie_Energietraeger_1.Enabled = True
            Auswahl_Erneuerbare_Energie_Zuordnung_1.Enabled = True
        Else
            Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Enabled = False
            Auswahl_Erneuerbare_Energie_Energietraeger_1.Enabled = False
            Auswahl_Erneuerbare_Energie_Zuordnung_1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Row 2 also switches its share text field, which row 1's handler does not touch.
    ''' </summary>
    Private Sub Check_Erneuerbare_Energie_Aktiv_2_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Erneuerbare_Energie_Aktiv_2.CheckedChanged
        If Check_Erneuerbare_Energie_Aktiv_2.Checked = True Then
            Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Enabled = True
            Auswahl_Erneuerbare_Energie_Energietraeger_2.Enabled = True
            Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Enabled = True
            Auswahl_Erneuerbare_Energie_Zuordnung_2.Enabled = True
        Else
            Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Enabled = False
            Auswahl_Erneuerbare_Energie_Energietraeger_2.Enabled = False
            Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Enabled = False
            Auswahl_Erneuerbare_Energie_Zuordnung_2.Enabled = False
        End If
    End Sub

End Class
