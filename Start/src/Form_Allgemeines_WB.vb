' A dialog where the user chooses between two calculation methods for a residential building. Each
' button stores an Energiegesetz code that depends on the configured GEG year. It then rebuilds
' the central menu, closes the MDI child forms, recalculates everything and opens the results
' form, in that order. Finally it closes itself. The constructor only applies the visual style and
' the localized captions.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl


Public Class Form_Allgemeines_WB


    ''' <summary>
    ''' InitializeComponent must run first, because the style calls and the caption assignments
    ''' below use controls that it creates.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        FormHintergrundFarbe(VB_Version.Optik, Me)
        GroupBoxStyle(VB_Version.Optik, Group_Energieausweis)


        Berechnung_nach_4108.Text = MySprache(My.Settings.Beschriftung_Berechnung_nach_4108)
        Berechnung_nach_18599.Text = MySprache(My.Settings.Beschriftung_Berechnung_nach_18599)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)

    End Sub

    Private Sub Form_Allgemeines_WB_Load(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button_Abbrechen_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
    Handles Button_Abbrechen.Click
        Me.Close()
    End Sub

    Private Sub Berechnung_nach_4108_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
    Handles Berechnung_nach_4108.Click
        'alles für die Berechnung umstellen...

        Select Case VB_Version.fuer_welche_GEG
            ' This method uses the odd codes 7, 9, 11 and 13 for GEG years 2020 to 2026. For any
            ' other year, Energiegesetz keeps its previous value.
            Case 2020
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 7
            Case 2023
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 9
            Case 2024
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 11
            Case 2026
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 13
        End Select

        ' The menu is reloaded and the open forms are closed before Alles_Berechnen runs, so the
        ' recalculation and the results use the newly set code.
        Form_Zentrale_2.Load_Menue()

        Form_Zentrale_2.Alle_MDI_Formulare_Zentrale_Schliessen()

        Alles_Berechnen()
        Form_Zentrale_2.Aktion_Form_Ergebnisse_4108()


        Me.Close()


    End Sub

    Private Sub Berechnung_nach_18599_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
    Handles Berechnung_nach_18599.Click
        'alles für die Berechnung umstellen...
        Select Case VB_Version.fuer_welche_GEG
            ' This method uses the even codes, one above the other method's code. For example, GEG
            ' 2024 gives 12 here and 11 there.
            Case 2020
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 8
            Case 2023
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 10
            Case 2024
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 12
            Case 2026
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 14
        End Select

        Form_Zentrale_2.Load_Menue()

        Form_Zentrale_2.Alle_MDI_Formulare_Zentrale_Schliessen()

        Alles_Berechnen()
        Form_Zentrale_2.Aktion_Form_Ergebnisse_4108()

        Me.Close()


    End Sub

End Class
