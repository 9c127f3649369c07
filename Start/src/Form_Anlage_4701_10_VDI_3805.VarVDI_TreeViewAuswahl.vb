' Defines a record type for one selectable component and fills the handover tab control from such
' a record. TreeViewAuswahl takes an index into VB_VDI, stores it in VB_Auswahl, shows the one tab
' that matches the record's Typ and Art, and copies the record's values into that tab's combo
' boxes, text boxes and check boxes. Five button handlers each pass a fixed XML file path under
' the template data folder to Datei_Laden. One shared LostFocus handler guards every numeric text
' box by resetting non-numeric input to 0 and putting focus back on the box.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Math
Imports vb = Microsoft.VisualBasic
Imports System.Xml.Schema
Imports Microsoft.VisualBasic.Compatibility


Partial Public Class Form_Anlage_4701_10_VDI_3805
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' One component record. Typ and Art decide which field group TreeViewAuswahl reads. With Typ
    ''' 700, Art 1 reads the Speicher_ fields, 2 the Waermeerzeuger_ fields, 3 the Waermepumpe_
    ''' fields, 4 the Solar_ fields and 5 the Lueftung_ fields. Bezeichnung becomes the caption of
    ''' the shown frame. Visible, Enabled and the Basis_ fields are not read by the code here.
    ''' </summary>
    Public Structure VarVDI
        Dim Typ As Integer
        Dim Art As Integer
        Dim Visible As Boolean
        Dim Enabled As Boolean
        Dim Basis_Teil As String
        Dim Basis_Firma As String
        Dim Basis_Internet As String
        Dim Basis_Stand As String
        Dim Basis_Bemerkungen As String
        Dim Bezeichnung As String

        ''' <summary>
        ''' Matched against the item data of Auswahl_Speichertyp to choose the combo entry, so it
        ''' has to equal one of those item data values to show a selection.
        ''' </summary>
        Dim Speicher_Typ As Integer
        Dim Speicher_Volumen As Single
        Dim Speicher_Volumen_Solar As Single
        Dim Speicher_Bereitschafts_Waermeverlust As Single
        Dim Speicher_Nennleistungsaufnahme As Single

        Dim Waermeerzeuger_Typ As Integer
        Dim Waermeerzeuger_Nennwaermeleistung As Single
        Dim Waermeerzeuger_Bereitschaftswaermeverlust As Single
        Dim Waermeerzeuger_Teillastwirkungsgrad As Single
        Dim Waermeerzeuger_Vollastwirkungsgrad As Single
        Dim Waermeerzeuger_Leistungsaufnahme_Heizung As Single
        Dim Waermeerzeuger_Leistungsaufnahme_Trinkwasser As Single
        Dim Waermeerzeuger_Energietraeger As Integer
        ''' <summary>
        ''' Passed to Speicher_Satz_fuellen. A value greater than 0 also makes tab 5 visible next to
        ''' the heat generator tab.
        ''' </summary>
        Dim Waermeerzeuger_Speicher As Integer

        ''' <summary>
        ''' Controls the A7/A2/A10 inputs. Values 1 and 2 disable them and 3 enables them. Any other
        ''' value leaves their enabled state as the previous selection left it.
        ''' </summary>
        Dim Waermepumpe_Typ As Integer
        Dim Waermepumpe_Leistungszahl As Single
        Dim Waermepumpe_Leistungszahl_A7 As Single
        Dim Waermepumpe_Leistungszahl_A2 As Single
        Dim Waermepumpe_Leistungszahl_A10 As Single

        Dim Waermepumpe_Heizleistung As Single
        Dim Waermepumpe_Heizkreispumpe_Leistung As Single
        Dim Waermepumpe_Heizkreispumpe_Intern As Boolean
        Dim Waermepumpe_Waermequellenpumpe_Leistung As Single
        Dim Waermepumpe_Waermequellenpumpe_Intern As Boolean

        Dim Solar_Typ As Integer
        Dim Solar_Kollektorflaeche As Single
        Dim Solar_Koeffizient_k1 As Single
        Dim Solar_Koeffizient_k2 As Single
        Dim Solar_Waermekapazitaet As Single
        Dim Solar_Einstrahlk_IAM_50 As Single
        Dim Solar_Konversionsfaktor As Single

        ''' <summary>
        ''' Declared Single but compared with integer item data of Auswahl_Lueftung_Versorgung, so
        ''' only whole values can match an entry; the same holds for Lueftung_Ventilator_Typ.
        ''' </summary>
        Dim Lueftung_Typ As Single
        Dim Lueftung_Waermebereitstellungsgrad As Single
        Dim Lueftung_Ventilator_Typ As Single
        Dim Lueftung_Ventilator_Leistung As Single
        Dim Lueftung_Frostschutz_Korrekturfaktor As Single
        Dim Lueftung_Frostschutz_beruecksichtigt As Boolean
    End Structure

#Region "Allgemein"

    ''' <summary>
    ''' Shows the record VB_VDI(Tag) in the tab control. Tag 0 means no component: OK is disabled
    ''' and only tab 0 stays visible. A positive Tag enables OK. Tabs and fields change only when
    ''' the record's Typ is 700 and Art is 1 to 5. For other Typ or Art values the tabs and fields
    ''' of the previous selection stay as they were.
    ''' </summary>
    Private Sub TreeViewAuswahl(Tag As Integer)

        Dim i As Integer
        ' Stored before any branch, so the chosen index is recorded even for Tag 0 and for records
        ' that change no tab.
        VB_Auswahl = Tag

        ' VB_VDI(Tag) is evaluated on entry for every Tag, including 0, so Tag must lie within the
        ' array bounds.
        With VB_VDI(Tag)
            Select Case Tag
                Case 0

                    ' With no component chosen, nothing can be confirmed, so only the start tab
                    ' remains.
                    Button_OK.Enabled = False
                    Me.UltraTabControl_Uebergabe.Tabs(0).Visible = True
                    Me.UltraTabControl_Uebergabe.Tabs(1).Visible = False
                    Me.UltraTabControl_Uebergabe.Tabs(2).Visible = False
                    Me.UltraTabControl_Uebergabe.Tabs(3).Visible = False
                    Me.UltraTabControl_Uebergabe.Tabs(4).Visible = False
                    Me.UltraTabControl_Uebergabe.Tabs(5).Visible = False
                    Me.UltraTabControl_Uebergabe.Tabs(6).Visible = False

                Case Is > 0

                    Button_OK.Enabled = True

                    ' Only Typ 700 is mapped to tabs; the empty Case Else below leaves the display
                    ' unchanged for all other types.
                    Select Case .Typ
                        Case 700
                            ' VB_Art is updated only on this path; Tag 0 and other types keep the
                            ' earlier value.
                            VB_Art = .Art
                            Select Case .Art
                                Case 1
                                    ' Every Art branch hides all seven tabs and then shows one:
                                    ' tab 1 for storage, 2 for heat generator, 3 for heat pump, 4
                                    ' for solar and 6 for ventilation. Tab 5 is shown only
                                    ' together with tab 2.
                                    Me.UltraTabControl_Uebergabe.Tabs(0).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(1).Visible = True
                                    Me.UltraTabControl_Uebergabe.Tabs(2).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(3).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(4).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(5).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(6).Visible = False

                                    Me.Frame_Speicher.Text = .Bezeichnung

                                    ' The loop has no Exit For, so when several items share the
                                    ' same item data the last one is selected. When none match,
                                    ' SelectedIndex keeps its earlier value rather than being
                                    ' cleared.
                                    For i = 0 To Auswahl_Speichertyp.Items.Count - 1
                                        If VB6.GetItemData(Auswahl_Speichertyp, i) = .Speicher_Typ Then
                                            Auswahl_Speichertyp.SelectedIndex = i
                                        End If
                                    Next

                                    ' The Single values are converted to text with the current
                                    ' culture, so 2.5 shows as "2,5" under a German culture.
                                    ' IsNumeric in the LostFocus handler reads the same culture,
                                    ' so the shown text passes that check.
                                    Me.Text_Speicher_Bereitschafts_Waermeverlust.Text = .Speicher_Bereitschafts_Waermeverlust
                                    Me.Text_Speicher_Speicherinhalt.Text = .Speicher_Volumen
                                    Me.Text_Speicher_Speicherinhalt_Solar.Text = .Speicher_Volumen_Solar
                                    Me.Text_Speicher_Nennleistungsaufnahme_Pumpe.Text = .Speicher_Nennleistungsaufnahme

                                Case 2
                                    Me.UltraTabControl_Uebergabe.Tabs(0).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(1).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(2).Visible = True
                                    Me.UltraTabControl_Uebergabe.Tabs(3).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(4).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(5).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(6).Visible = False

                                    Me.Frame_Waermeerzeuger.Text = .Bezeichnung

                                    ' Same last-match search as for the storage type, here over
                                    ' the heat generator types.
                                    For i = 0 To Auswahl_Waermeerzeugertyp.Items.Count - 1
                                        If VB6.GetItemData(Auswahl_Waermeerzeugertyp, i) = .Waermeerzeuger_Typ Then
                                            Auswahl_Waermeerzeugertyp.SelectedIndex = i
                                        End If
                                    Next

                                    Me.Text_Waermeerzeuger_Nennwaermeleistung.Text = .Waermeerzeuger_Nennwaermeleistung
                                    Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust.Text = .Waermeerzeuger_Bereitschaftswaermeverlust
                                    Me.Text_Waermeerzeuger_Teillastwirkungsgrad.Text = .Waermeerzeuger_Teillastwirkungsgrad
                                    Me.Text_Waermeerzeuger_Vollastwirkungsgrad.Text = .Waermeerzeuger_Vollastwirkungsgrad
                                    Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung.Text = .Waermeerzeuger_Leistungsaufnahme_Heizung
                                    Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Text = .Waermeerzeuger_Leistungsaufnahme_Trinkwasser

                                    ' Selects the energy carrier entry by item data with the same
                                    ' last-match rule; no match keeps the earlier selection.
                                    For i = 0 To Auswahl_Waermeerzeuger_Energietraeger.Items.Count - 1
                                        If VB6.GetItemData(Auswahl_Waermeerzeuger_Energietraeger, i) = .Waermeerzeuger_Energietraeger Then
                                            Auswahl_Waermeerzeuger_Energietraeger.SelectedIndex = i
                                        End If
                                    Next

                                    ' Called before the selection check below, so that check sees
                                    ' the state of Auswahl_WE_Speicher after this call.
                                    Speicher_Satz_fuellen(.Waermeerzeuger_Speicher)

                                    ' Forces the first entry when the storage combo ends with no
                                    ' selection, so the tab 5 fields are never shown without a
                                    ' chosen entry.
                                    If Auswahl_WE_Speicher.SelectedIndex = -1 Then Auswahl_WE_Speicher.SelectedIndex = 0
                                    ' Zero or a negative value leaves tab 5 hidden, because it was
                                    ' hidden just above.
                                    If .Waermeerzeuger_Speicher > 0 Then
                                        Me.UltraTabControl_Uebergabe.Tabs(5).Visible = True
                                    End If

                                Case 3
                                    Me.UltraTabControl_Uebergabe.Tabs(0).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(1).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(2).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(3).Visible = True
                                    Me.UltraTabControl_Uebergabe.Tabs(4).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(5).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(6).Visible = False

                                    Me.Frame_Waermepumpe.Text = .Bezeichnung

                                    ' Selects the heat pump type entry whose item data equals
                                    ' Waermepumpe_Typ; the last match wins.
                                    For i = 0 To Auswahl_Waermepumpentyp.Items.Count - 1
                                        If VB6.GetItemData(Auswahl_Waermepumpentyp, i) = .Waermepumpe_Typ Then
                                            Auswahl_Waermepumpentyp.SelectedIndex = i
                                        End If
                                    Next

                                    Me.Text_Waermepumpe_Leistungszahl.Text = .Waermepumpe_Leistungszahl
                                    Me.Text_Waermepumpe_Leistungszahl_A7.Text = .Waermepumpe_Leistungszahl_A7
                                    Me.Text_Waermepumpe_Leistungszahl_A2.Text = .Waermepumpe_Leistungszahl_A2
                                    Me.Text_Waermepumpe_Leistungszahl_A10.Text = .Waermepumpe_Leistungszahl_A10

                                    Me.Text_Waermepumpe_Heizleistung.Text = .Waermepumpe_Heizleistung
                                    Me.Text_Waermepumpe_Heizkreispumpe_Leistung.Text = .Waermepumpe_Heizkreispumpe_Leistung
                                    ' Boolean fields go straight to Checked; the Intern flags are
                                    ' shown as check boxes, not text.
                                    Me.Check_Waermepumpe_Heizkreispumpe_Intern.Checked = .Waermepumpe_Heizkreispumpe_Intern
                                    Me.Text_Waermepumpe_Waermequellenpumpe_Leistung.Text = .Waermepumpe_Waermequellenpumpe_Leistung
                                    Me.Check_Waermepumpe_Waermequellenpumpe_Intern.Checked = .Waermepumpe_Waermequellenpumpe_Intern

                                    ' The enabled state is set from the stored record type, not
                                    ' from the combo selection just made. If no combo item
                                    ' matched, the combo and the enabled fields can therefore
                                    ' disagree.
                                    Select Case .Waermepumpe_Typ
                                        Case 1, 2
                                            Me.Label_Waermepumpe_Leistungszahl_A7.Enabled = False
                                            Me.Text_Waermepumpe_Leistungszahl_A7.Enabled = False
                                            Me.Label_Waermepumpe_Leistungszahl_A2.Enabled = False
                                            Me.Text_Waermepumpe_Leistungszahl_A2.Enabled = False
                                            Me.Label_Waermepumpe_Leistungszahl_A10.Enabled = False
                                            Me.Text_Waermepumpe_Leistungszahl_A10.Enabled = False

                                        ' Only type 3 uses the three extra coefficient fields, so
                                        ' only type 3 makes them editable.
                                        Case 3
                                            Me.Label_Waermepumpe_Leistungszahl_A7.Enabled = True
                                            Me.Text_Waermepumpe_Leistungszahl_A7.Enabled = True
                                            Me.Label_Waermepumpe_Leistungszahl_A2.Enabled = True
                                            Me.Text_Waermepumpe_Leistungszahl_A2.Enabled = True
                                            Me.Label_Waermepumpe_Leistungszahl_A10.Enabled = True
                                            Me.Text_Waermepumpe_Leistungszahl_A10.Enabled = True
                                    End Select
                                Case 4
                                    Me.UltraTabControl_Uebergabe.Tabs(0).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(1).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(2).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(3).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(4).Visible = True
                                    Me.UltraTabControl_Uebergabe.Tabs(5).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(6).Visible = False

                                    Me.Frame_Solar.Text = .Bezeichnung
                                    ' Selects the solar type entry by item data; the last match
                                    ' wins.
                                    For i = 0 To Auswahl_Solartyp.Items.Count - 1
                                        If VB6.GetItemData(Auswahl_Solartyp, i) = .Solar_Typ Then
                                            Auswahl_Solartyp.SelectedIndex = i
                                        End If
                                    Next
                                    ' CStr converts with the current culture, like the implicit
                                    ' conversions in the other branches. Text_Solar_Anzahl is not
                                    ' filled here.
                                    Me.Text_Solar_Kollektorflaeche.Text = CStr(.Solar_Kollektorflaeche)
                                    Me.Text_Solar_Konversionsfaktor.Text = CStr(.Solar_Konversionsfaktor)
                                    Me.Text_Solar_Koeffizient_k1.Text = CStr(.Solar_Koeffizient_k1)
                                    Me.Text_Solar_Koeffizient_k2.Text = CStr(.Solar_Koeffizient_k2)
                                    Me.Text_Solar_Waermekapazitaet.Text = CStr(.Solar_Waermekapazitaet)
                                    Me.Text_Solar_Einstrahlk_IAM_50.Text = CStr(.Solar_Einstrahlk_IAM_50)
                                Case 5
                                    Me.UltraTabControl_Uebergabe.Tabs(0).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(1).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(2).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(3).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(4).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(5).Visible = False
                                    Me.UltraTabControl_Uebergabe.Tabs(6).Visible = True

                                    Me.Frame_Lueftung.Text = .Bezeichnung
                                    ' Two separate searches set the supply type and the fan type.
                                    ' Each follows the last-match rule, and each keeps its earlier
                                    ' selection when nothing matches.
                                    For i = 0 To Auswahl_Lueftung_Versorgung.Items.Count - 1
                                        If VB6.GetItemData(Auswahl_Lueftung_Versorgung, i) = .Lueftung_Typ Then
                                            Auswahl_Lueftung_Versorgung.SelectedIndex = i
                                        End If
                                    Next
                                    For i = 0 To Auswahl_Lueftung_Ventilator.Items.Count - 1
                                        If VB6.GetItemData(Auswahl_Lueftung_Ventilator, i) = .Lueftung_Ventilator_Typ Then
                                            Auswahl_Lueftung_Ventilator.SelectedIndex = i
                                        End If
                                    Next
                                    Me.Text_Lueftung_Waermebereitstellungsgrad.Text = CStr(.Lueftung_Waermebereitstellungsgrad)
                                    Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung.Text = CStr(.Lueftung_Ventilator_Leistung)
                                    Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.Text = CStr(.Lueftung_Frostschutz_Korrekturfaktor)
                                    ' The frost flag goes straight to the check box; the
                                    ' correction factor above is shown whatever the flag's value.
                                    Me.Check_Lueftung_Frostbetrieb_beruecksichtigt.Checked = .Lueftung_Frostschutz_beruecksichtigt
                            End Select
                        ' Records of other types only enable OK; the tabs from the previous
                        ' selection stay visible.
                        Case Else

                    End Select
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Loads the first of five fixed data files. The five handlers differ only in the number in the
    ''' file name.
    ''' </summary>
    Private Sub Button_Auswahl_1_Click(sender As Object, e As EventArgs) Handles Button_Auswahl_1.Click
        Datei_Laden(VB_Version.DatenPfadVorlagen & "\Daten\Vaillant_1.VDI.xml")
    End Sub

    ''' <summary>
    ''' Same path pattern as the other buttons, with the number 2.
    ''' </summary>
    Private Sub Button_Auswahl_2_Click(sender As Object, e As EventArgs) Handles Button_Auswahl_2.Click
        Datei_Laden(VB_Version.DatenPfadVorlagen & "\Daten\Vaillant_2.VDI.xml")
    End Sub

    ''' <summary>
    ''' Same path pattern, with the number 3.
    ''' </summary>
    Private Sub Button_Auswahl_3_Click(sender As Object, e As EventArgs) Handles Button_Auswahl_3.Click
        Datei_Laden(VB_Version.DatenPfadVorlagen & "\Daten\Vaillant_3.VDI.xml")
    End Sub

    ''' <summary>
    ''' Same path pattern, with the number 4.
    ''' </summary>
    Private Sub Button_Auswahl_4_Click(sender As Object, e As EventArgs) Handles Button_Auswahl_4.Click
        Datei_Laden(VB_Version.DatenPfadVorlagen & "\Daten\Vaillant_4.VDI.xml")
    End Sub

    ''' <summary>
    ''' Same path pattern, with the number 5.
    ''' </summary>
    Private Sub Button_Auswahl_5_Click(sender As Object, e As EventArgs) Handles Button_Auswahl_5.Click
        Datei_Laden(VB_Version.DatenPfadVorlagen & "\Daten\Vaillant_5.VDI.xml")
    End Sub

#End Region
#Region "Ereignissroutinen"
    ''' <summary>
    ''' Shared guard for every numeric text box on the form, including the tab 5 storage boxes and
    ''' Text_Solar_Anzahl, which TreeViewAuswahl does not fill. The name mentions area, but the
    ''' check is the same for all of them. Sender is accessed late-bound, so each listed control
    ''' must expose Text and Select.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(sender As Object, e As EventArgs) _
                                            Handles _
                                Text_Waermepumpe_Heizleistung.LostFocus,
                                Text_Waermeerzeuger_Nennwaermeleistung.LostFocus,
                                Text_Waermeerzeuger_Leistungsaufnahme_Heizung.LostFocus,
                                Text_Waermeerzeuger_Teillastwirkungsgrad.LostFocus,
                                Text_Waermeerzeuger_Vollastwirkungsgrad.LostFocus,
                                Text_Waermeerzeuger_Bereitschaftswaermeverlust.LostFocus,
                                Text_Waermepumpe_Leistungszahl.LostFocus,
                                Text_Speicher_Speicherinhalt.LostFocus,
                                Text_Speicher_Speicherinhalt_Solar.LostFocus,
                                Text_Speicher_Bereitschafts_Waermeverlust.LostFocus,
                                Text_Speicher_Nennleistungsaufnahme_Pumpe.LostFocus,
                                Text_Solar_Kollektorflaeche.LostFocus,
                                Text_Solar_Konversionsfaktor.LostFocus,
                                Text_Solar_Koeffizient_k1.LostFocus,
                                Text_Solar_Koeffizient_k2.LostFocus,
                                Text_Solar_Waermekapazitaet.LostFocus,
                                Text_Solar_Einstrahlk_IAM_50.LostFocus,
                                Text_Waermepumpe_Heizkreispumpe_Leistung.LostFocus,
                                Text_Waermepumpe_Waermequellenpumpe_Leistung.LostFocus,
                                Text_Waermepumpe_Leistungszahl_A7.LostFocus,
                                Text_Waermepumpe_Leistungszahl_A2.LostFocus,
                                Text_Waermepumpe_Leistungszahl_A10.LostFocus,
                                Text_Solar_Anzahl.LostFocus,
                                Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.LostFocus,
                                Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.LostFocus,
                                Text_WE_Speicher_Speicherinhalt_Solar.LostFocus,
                                Text_WE_Speicher_Speicherinhalt.LostFocus,
                                Text_WE_Speicher_Bereitschafts_Waermeverlust.LostFocus,
                                Text_Lueftung_Waermebereitstellungsgrad.LostFocus,
                                Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.LostFocus,
                                Text_Lueftung_Volumenbezogene_Ventilatorleistung.LostFocus
        ' An empty box is not numeric, so clearing a field resets it to "0" (the integer 0 becomes
        ' text). Select puts focus back on the box and keeps the user in that field. Text that
        ' IsNumeric accepts under the current culture is kept unchanged.
        If Not IsNumeric(sender.Text) Then sender.text = 0 : sender.select() : Exit Sub

    End Sub

#End Region
End Class
