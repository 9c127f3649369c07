' On load, the form copies stored project values into its controls. Values come from
' VB_Allgemein.Wohnbau_18599, VB_Wohnbau_18599, VB_Allgemein.Photovoltaikanlage and VB_Allgemein.
' Each combo box is positioned by scanning its items for one whose GetItemData value equals the
' stored code, while check boxes and text boxes are assigned directly. After a successful load,
' Laden_Fertig is set and Timer1 starts. Each tick stops the timer and runs Auswahl_aktivieren,
' Tabellen_Abmessung and Werte_Strom_P5, and Activated restarts it, so that sequence runs once
' after loading and again after every activation.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Allgemeines_WB_18599
    Inherits System.Windows.Forms.Form

#Region "Allgemeine Deklaration"

#End Region

#Region "Form Load und Aktivieren"

    ''' <summary>
    ''' Every combo lookup below scans all items without leaving the loop early, so if several items
    ''' carry the same data value the last one is selected; if none matches, SelectedIndex keeps
    ''' whatever value it had before.
    ''' </summary>
    Private Sub Form_Allgemeines_WB_18599_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim i As Single
            With VB_Allgemein.Wohnbau_18599

#Region "Allgemeine Werte"

                ' Berechnungsart and the regulation combo are both driven by the same
                ' Energiegesetz code from Wohnbau_Allgemein.
                Berechnungsart = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                For i = 0 To Auswahl_Energieeinsparverordnung.Items.Count - 1
                    If GetItemData(Auswahl_Energieeinsparverordnung, i) = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz Then Auswahl_Energieeinsparverordnung.SelectedIndex = i
                Next
                ' The legal-basis code is read from VB_Allgemein.Energieausweis, not from the
                ' Wohnbau_18599 record named in the enclosing With.
                For i = 0 To Combo_Rechtsgrund.Items.Count - 1
                    If GetItemData(Combo_Rechtsgrund, i) = VB_Allgemein.Energieausweis.Rechtsstand_Grund Then Combo_Rechtsgrund.SelectedIndex = i
                Next
                For i = 0 To Combo_Anlass.Items.Count - 1
                    If GetItemData(Combo_Anlass, i) = .Anlass_der_Berechnung Then Combo_Anlass.SelectedIndex = i
                Next
                For i = 0 To Combo_Anlass_Typ.Items.Count - 1
                    If GetItemData(Combo_Anlass_Typ, i) = .Anlass_der_Berechnung_Typ Then Combo_Anlass_Typ.SelectedIndex = i
                Next
                For i = 0 To Auswahl_Foerderbedingungen.Items.Count - 1
                    If GetItemData(Auswahl_Foerderbedingungen, i) = .Foerderbedingungen Then Auswahl_Foerderbedingungen.SelectedIndex = i
                Next
                ' The six funding-class check boxes mirror their stored flags one to one,
                ' independently of the funding condition selected just above.
                Check_EE_Klasse.Checked = .Foerderbedingungen_EE_Klasse
                Check_NH_Klasse.Checked = .Foerderbedingungen_NH_Klasse
                Check_Plus_Klasse.Checked = .Foerderbedingungen_Plus_Klasse
                Check_WPB_Klasse.Checked = .Foerderbedingungen_WPB_Klasse
                Check_KFN_Klasse.Checked = .Foerderbedingungen_KFN_Klasse
                Check_KNN_Klasse.Checked = .Foerderbedingungen_KNN_Klasse
                For i = 0 To Combo_Waermebrueckenfaktor.Items.Count - 1
                    If GetItemData(Combo_Waermebrueckenfaktor, i) = .Waermebrueckenfaktor Then Combo_Waermebrueckenfaktor.SelectedIndex = i
                Next
                ' The factor value goes into the text box unformatted, unlike the area and volume
                ' fields below, which pass through FormatNumber.
                Text_Waermebrueckenfaktor.Text = .Waermebrueckenfaktor_Wert
                For i = 0 To Combo_Gebaeudetyp.Items.Count - 1
                    If GetItemData(Combo_Gebaeudetyp, i) = .Gebaeudetyp Then Combo_Gebaeudetyp.SelectedIndex = i
                Next

#End Region

#Region "Zonen"

                ' This nested With switches the leading-dot members to VB_Wohnbau_18599 until its
                ' End With, so the outer Wohnbau_18599 record is not reachable by a bare dot here.
                With VB_Wohnbau_18599
                    Text_Bruttoflaeche.Text = FormatNumber(.Bruttoflaeche)
                    Text_Nettoflaeche.Text = FormatNumber(.Nettoflaeche)
                    Text_Nutzflaeche.Text = FormatNumber(.Nutzflaeche)
                    Text_Bruttovolumen.Text = FormatNumber(.Bruttovolumen)
                    Text_Lueftungsvolumen.Text = FormatNumber(.Lueftungsvolumen)
                    ' In the zero checks that follow, the formatted text is compared with the
                    ' number 0, so a stored count of 0 shows as 1. A net area per unit of 0 shows
                    ' the total net area instead. Only the displayed text changes, and the stored
                    ' values stay untouched.
                    Text_Anzahl_Wohneinheit.Text = FormatNumber(.Anzahl_Wohneinheiten)

                    ' Fehler
                    If Text_Anzahl_Wohneinheit.Text = 0 Then Text_Anzahl_Wohneinheit.Text = 1

                    ' Berechnungen Nettofläche je Wohneinheit
                    Text_Nettoflaeche_je_Wohneinheit.Text = FormatNumber(.Nettoflaeche_je_Wohneinheit)

                    ' Fehler, zur Berechnung
                    If Text_Nettoflaeche_je_Wohneinheit.Text = 0 Then Text_Nettoflaeche_je_Wohneinheit.Text = Text_Nettoflaeche.Text

                    ' Both area/volume option boxes are set straight from their stored booleans,
                    ' before any of the combos that follow.
                    Check_Flaeche_Volumen.Checked = .Flaeche_Volumen_durch_Raum
                    Check_Flaechen_Volumen_nach_EnEV.Checked = .Flaechen_Volumen_nach_EnEV
                    For i = 0 To Auswahl_Nutzungsprofil_Normal.Items.Count - 1
                        If GetItemData(Auswahl_Nutzungsprofil_Normal, i) = .Nutzungsprofil_Normal_Nr Then Auswahl_Nutzungsprofil_Normal.SelectedIndex = i
                    Next
                    For i = 0 To Auswahl_Aussenluftdurchlaesse_vorhanden.Items.Count - 1
                        If GetItemData(Auswahl_Aussenluftdurchlaesse_vorhanden, i) = .Aussenluftdurchlaesse_vorhanden Then Auswahl_Aussenluftdurchlaesse_vorhanden.SelectedIndex = i
                    Next
                    For i = 0 To Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.Items.Count - 1
                        If GetItemData(Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel, i) = .Nutzungsbedingter_Mindestaußenluftwechsel Then Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.SelectedIndex = i
                    Next
                    Check_Dichtheitspruefung_erfolgt.Checked = .Dichtheitspruefung_erfolgt
                    For i = 0 To Auswahl_Einstufung_der_Dichtheit.Items.Count - 1
                        If GetItemData(Auswahl_Einstufung_der_Dichtheit, i) = .Einstufung_der_Dichtheit Then Auswahl_Einstufung_der_Dichtheit.SelectedIndex = i
                    Next
                    ' The air-tightness value is shown with one decimal, e.g. a stored 3 appears
                    ' as 3.0 in the current number format; the other numeric fields use
                    ' FormatNumber's default digits.
                    Text_Einstufung_der_Dichtheit_Wert.Text = FormatNumber(.Einstufung_der_Dichtheit_Wert, 1)

                    ' Wohnbau: Kompaktheit
                    For i = 0 To Auswahl_Bauart.Items.Count - 1
                        If GetItemData(Auswahl_Bauart, i) = .Bauart Then Auswahl_Bauart.SelectedIndex = i
                    Next
                    Check_Anteil_mitbenutzte_Flaeche_aktiv.Checked = .Anteil_mitbenutzte_Flaeche_aktiv
                    Text_Bauart_Wert.Text = FormatNumber(.Bauart_Wert)

                    ' Nichtwohnbau: Berechnung
                    Text_Laenge.Text = FormatNumber(.Laenge)
                    ' Length, width, height and storey count are displayed with the same default
                    ' FormatNumber formatting as the areas above.
                    Text_Breite.Text = FormatNumber(.Breite)
                    Text_Hoehe.Text = FormatNumber(.Hoehe)
                    Text_Geschosse.Text = FormatNumber(.Geschosse)
                    For i = 0 To Auswahl_Nachtabschaltung_Nutzungstage.Items.Count - 1
                        If GetItemData(Auswahl_Nachtabschaltung_Nutzungstage, i) = .Nachtabschaltung_Nutzungstage Then Auswahl_Nachtabschaltung_Nutzungstage.SelectedIndex = i
                    Next
                    For i = 0 To Auswahl_Gebaeudeautomation.Items.Count - 1
                        If GetItemData(Auswahl_Gebaeudeautomation, i) = .Gebaeudeautomation Then Auswahl_Gebaeudeautomation.SelectedIndex = i
                    Next

#End Region

#Region "Technik"

                    ' Only the first entry of the Warmwasser_Nr and Heizung_Nr arrays selects the
                    ' Teil8 and Teil5 combos; ventilation and climate use single values.
                    For i = 0 To Auswahl_Teil8.Items.Count - 1
                        If GetItemData(Auswahl_Teil8, i) = .Warmwasser_Nr(0) Then Auswahl_Teil8.SelectedIndex = i
                    Next
                    For i = 0 To Auswahl_Teil5.Items.Count - 1
                        If GetItemData(Auswahl_Teil5, i) = .Heizung_Nr(0) Then Auswahl_Teil5.SelectedIndex = i
                    Next
                    For i = 0 To Auswahl_Teil6.Items.Count - 1
                        If GetItemData(Auswahl_Teil6, i) = .Wohnungslueftung_Nr Then Auswahl_Teil6.SelectedIndex = i
                    Next
                    For i = 0 To Auswahl_Teil7.Items.Count - 1
                        If GetItemData(Auswahl_Teil7, i) = .Klima_Nr Then Auswahl_Teil7.SelectedIndex = i
                    Next
                End With

#End Region

            End With

#Region "Photovoltaikanlage"

            ' The PV combo is matched against Manuell_EE_PE of the PV record; the monthly values
            ' that follow come from VB_Allgemein.Strom_PV_Manuell.
            With VB_Allgemein.Photovoltaikanlage
                For i = 0 To Auswahl_PV_Manuell_EE_PE.Items.Count - 1
                    If GetItemData(Auswahl_PV_Manuell_EE_PE, i) = .Manuell_EE_PE Then Auswahl_PV_Manuell_EE_PE.SelectedIndex = i
                Next
            End With
            With VB_Allgemein
                ' The monthly PV power values are written unformatted; whether their boxes stay
                ' editable is decided later by Werte_Strom_P5 on the first timer tick.
                Text_Strom_P5_Januar.Text = .Strom_PV_Manuell.Januar
                Text_Strom_P5_Februar.Text = .Strom_PV_Manuell.Februar
                Text_Strom_P5_Maerz.Text = .Strom_PV_Manuell.Maerz
                Text_Strom_P5_April.Text = .Strom_PV_Manuell.April
                Text_Strom_P5_Mai.Text = .Strom_PV_Manuell.Mai
                Text_Strom_P5_Juni.Text = .Strom_PV_Manuell.Juni
                Text_Strom_P5_Juli.Text = .Strom_PV_Manuell.Juli
                Text_Strom_P5_August.Text = .Strom_PV_Manuell.August
                Text_Strom_P5_September.Text = .Strom_PV_Manuell.September
                Text_Strom_P5_Oktober.Text = .Strom_PV_Manuell.Oktober
                Text_Strom_P5_November.Text = .Strom_PV_Manuell.November
                Text_Strom_P5_Dezember.Text = .Strom_PV_Manuell.Dezember
            End With

#End Region

#Region "DIN Norm 18599"

            ' Only the DIN13370_Aktiv flag of the DIN13370 sub-record is shown on this form.
            With VB_Wohnbau_18599.DIN13370
                Check_DIN13370.Checked = .DIN13370_Aktiv
            End With
            ' Laden_Fertig and the timer start sit at the end of the Try, so an exception in any
            ' assignment above skips both.
            Laden_Fertig = True
            ' Timer start
            Timer1.Start()

#End Region

        Catch ex As Exception
            ' On failure the message and stack trace are shown and the form stays open with only
            ' the controls filled before the error.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Restarting the timer on every activation makes the tick sequence run again each time the
    ''' form regains focus.
    ''' </summary>
    Private Sub Form_Allgemeines_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.Timer1.Start()
    End Sub

    ''' <summary>
    ''' The tick runs its sequence once per start because it stops the timer first.
    ''' Auswahl_aktivieren runs before Tabellen_Abmessung, and Werte_Strom_P5 runs last.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        ' Stop des Timers, Timer start erst wieder bei Aktivieren der Form
        Timer1.Stop()

        ' Aktivieren
        Auswahl_aktivieren()

        ' Fensterabmessungen ermitteln
        Tabellen_Abmessung()

        ' Werte übertragen
        Werte_Strom_P5()

    End Sub

    ''' <summary>
    ''' The PV system's Aktiv flag decides whether the twelve monthly power boxes can be edited.
    ''' Only their Enabled state changes, and the values loaded on startup stay in place.
    ''' </summary>
    Private Sub Werte_Strom_P5()

        ' PV inaktiv, Stromerträge von Hand eingeben
        If VB_Allgemein.Photovoltaikanlage.Aktiv Then
            ' An active PV system disables the twelve boxes.
            Text_Strom_P5_Januar.Enabled = False
            Text_Strom_P5_Februar.Enabled = False
            Text_Strom_P5_Maerz.Enabled = False
            Text_Strom_P5_April.Enabled = False
            Text_Strom_P5_Mai.Enabled = False
            Text_Strom_P5_Juni.Enabled = False
            Text_Strom_P5_Juli.Enabled = False
            Text_Strom_P5_August.Enabled = False
            Text_Strom_P5_September.Enabled = False
            Text_Strom_P5_Oktober.Enabled = False
            Text_Strom_P5_November.Enabled = False
            Text_Strom_P5_Dezember.Enabled = False
        Else
            ' With the PV system inactive, all twelve months can be typed in by hand.
            Text_Strom_P5_Januar.Enabled = True
            Text_Strom_P5_Februar.Enabled = True
            Text_Strom_P5_Maerz.Enabled = True
            Text_Strom_P5_April.Enabled = True
            Text_Strom_P5_Mai.Enabled = True
            Text_Strom_P5_Juni.Enabled = True
            Text_Strom_P5_Juli.Enabled = True
            Text_Strom_P5_August.Enabled = True
            Text_Strom_P5_September.Enabled = True
            Text_Strom_P5_Oktober.Enabled = True
            Text_Strom_P5_November.Enabled = True
            Text_Strom_P5_Dezember.Enabled = True
        End If

    End Sub

#End Region

End Class
