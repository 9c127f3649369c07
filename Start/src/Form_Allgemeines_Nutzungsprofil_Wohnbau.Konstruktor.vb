' Sets up the window for editing a residential usage profile: it applies the visual style,
' remembers which boundary condition is being edited, fills six hour pickers, and sets every
' caption through MySprache. It then reads an energy legislation code from the general project
' data and uses it to choose between two sets of input fields. All work happens in the
' constructor, so captions and lists are ready before the form is shown.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Microsoft.VisualBasic.Compatibility.VB6

Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class Form_Allgemeines_Nutzungsprofil_Wohnbau
    Inherits System.Windows.Forms.Form

#Region "Allgemeines"
    ''' <summary>
    ''' InitializeComponent must run before anything else, because every control touched below is
    ''' created there. Calling code passes in the number of the boundary condition being edited.
    ''' </summary>
    Public Sub New(ByVal Nummer_Randbedingung As Single)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Each styling call uses the same VB_Version.Optik setting as the form background. This
        ' keeps the tabs and group boxes consistent with the rest of the window.
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, Group_Allgemein)
        GroupBoxStyle(VB_Version.Optik, Group_Nutzungszeiten)
        GroupBoxStyle(VB_Version.Optik, Group_Raumluftkonditionen)
        GroupBoxStyle(VB_Version.Optik, Group_Innere_Waermequellen)

        ' The number is stored in the class field so other members of this partial class can use
        ' it after construction.
        VB_Nummer_Randbedingung = Nummer_Randbedingung

        'Ausgabe der Zeiteinheiten
        Dim A As Single
        ' The six combos receive identical entries in the same order, so a given index means the
        ' same hour in every list. A is a Single, but whole values concatenate without decimals;
        ' for example, A = 7 gives "07:00".
        For A = 0 To 9
            Combo_Taegliche_Nutzungszeit_von.Items.Add("0" & A & ":00")
            ' SetItemData attaches the hour itself as item data, and it always equals the item's
            ' index.
            SetItemData(Combo_Taegliche_Nutzungszeit_von, A, A)
            Combo_Taegliche_Nutzungszeit_bis.Items.Add("0" & A & ":00")
            SetItemData(Combo_Taegliche_Nutzungszeit_bis, A, A)
            Combo_Taegliche_Betriebszeit_WLA_von.Items.Add("0" & A & ":00")
            SetItemData(Combo_Taegliche_Betriebszeit_WLA_von, A, A)
            Combo_Taegliche_Betriebszeit_WLA_bis.Items.Add("0" & A & ":00")
            SetItemData(Combo_Taegliche_Betriebszeit_WLA_bis, A, A)
            Combo_Taegliche_Betriebszeit_Heizung_von.Items.Add("0" & A & ":00")
            SetItemData(Combo_Taegliche_Betriebszeit_Heizung_von, A, A)
            Combo_Taegliche_Betriebszeit_Heizung_bis.Items.Add("0" & A & ":00")
            SetItemData(Combo_Taegliche_Betriebszeit_Heizung_bis, A, A)
        Next

        ' From 10 onward no leading zero is needed, so A = 10 gives "10:00". The loop runs to 24,
        ' so each list ends up with 25 entries, "00:00" through "24:00". That lets a range end at
        ' the close of the day.
        For A = 10 To 24
            Combo_Taegliche_Nutzungszeit_von.Items.Add(A & ":00")
            SetItemData(Combo_Taegliche_Nutzungszeit_von, A, A)
            Combo_Taegliche_Nutzungszeit_bis.Items.Add(A & ":00")
            SetItemData(Combo_Taegliche_Nutzungszeit_bis, A, A)
            Combo_Taegliche_Betriebszeit_WLA_von.Items.Add(A & ":00")
            SetItemData(Combo_Taegliche_Betriebszeit_WLA_von, A, A)
            Combo_Taegliche_Betriebszeit_WLA_bis.Items.Add(A & ":00")
            SetItemData(Combo_Taegliche_Betriebszeit_WLA_bis, A, A)
            Combo_Taegliche_Betriebszeit_Heizung_von.Items.Add(A & ":00")
            SetItemData(Combo_Taegliche_Betriebszeit_Heizung_von, A, A)
            Combo_Taegliche_Betriebszeit_Heizung_bis.Items.Add(A & ":00")
            SetItemData(Combo_Taegliche_Betriebszeit_Heizung_bis, A, A)
        Next

        'Bezeichnung der TabPage
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        ' Tab captions are set by position, so the tab control must have at least four tabs in
        ' this order.
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Nutzungszeiten)
        ' The tab uses the "_2" caption, while the matching group box uses the plain
        ' Raumkonditionen caption.
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Raumkonditionen_2)
        UltraTabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Interne_Waermequellen)

        'Bezeichnung der GroupBox
        Group_Allgemein.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Group_Nutzungszeiten.Text = MySprache(My.Settings.Beschriftung_Nutzungszeiten)
        Group_Raumluftkonditionen.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Raumkonditionen)
        Group_Innere_Waermequellen.Text = MySprache(My.Settings.Beschriftung_Interne_Waermequellen)
        Group_Gebaeudeautomation.Text = MySprache(My.Settings.Beschriftung_Gebaeudeautomation)

        'Bezeichnung der GroupBox_1
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        Label_Beschreibung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Beschreibung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        Label_DIN_Hinweis.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_DIN)

        'Bezeichnung der GroupBox_2
        Label_Nutzungszeit.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_taegl_Nutzungszeit)
        Label_Nutzungstage.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage)

        ' The day and night labels use separate captions derived from the yearly usage-days
        ' caption.
        Label_Nutzungsstunden_Tag.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Tag)
        Label_Nutzungsstunden_Nacht.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_jaehr_Nutzungstage_Nacht)

        Label_Betriebszeit_Heizung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_Heizung)
        Label_Betriebszeit_WLA.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_taegl_Betriebszeit_WLA)
        Label_Betriebstage_WLA_HZ.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_jaehr_Betriebstage_WLA_HZ)

        Label_von.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_von)
        Label_bis.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_bis)

        ' All three clock-suffix labels share one caption.
        Label_Uhr_1.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Uhr)
        Label_Uhr_2.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Uhr)
        Label_Uhr_3.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Uhr)

        'Bezeichnung der GroupBox_3
        Label_Raum_Solltemperatur_Heizung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Raum_Solltemperatur_Heizung)
        Label_Minimaltemperatur_Auslegung_Heizung.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Minimaltemperatur_Auslegung_Heizung)
        Label_Temperaturabsenkung_reduzierter_Betrieb.Text = MySprache(My.Settings.Beschriftung_Nutzungsrandbedingung_Temperaturabsenkung_reduzierter_Betrieb)

        Label_Mindestaussenluftwechsel.Text = MySprache(My.Settings.Beschriftung_Nutzungsbedingter_Mindestaußenluftwechsel)
        Label_Anlagenluftwechsel.Text = MySprache(My.Settings.Beschriftung_mittlerer_Anlagenluftwechsel)
        Label_nicht_bedarfsgefuehrt.Text = MySprache(My.Settings.Beschriftung_nicht_bedarfsgefuehrt)
        Label_bedarfsgefuehrt.Text = MySprache(My.Settings.Beschriftung_bedarfsgefuehrt)
        Label_Raumweise_bedarfsgefuehrt.Text = MySprache(My.Settings.Beschriftung_Raumweise_bedarfsgefuehrt)

        'Bezeichnung der Label_4
        Label_Interne_Waermequellen.Text = MySprache(My.Settings.Beschriftung_Interne_Waermequellen)

        ' If VB_Version.Typ is neither 6 nor 7, the variable stays 0. In that case no case below
        ' matches, and the field visibility is left as set in the designer.
        Dim Energiegesetzgebung As Integer
        Select Case VB_Version.Typ
            Case 6
                ' Typ 6 takes the value from the non-residential general data. Typ 7 takes it from
                ' the residential data and converts it with CInt.
                Energiegesetzgebung = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 7
                Energiegesetzgebung = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
        End Select
        Select Case Energiegesetzgebung

            ' For these codes, the room-wise demand-controlled column is hidden: its label and
            ' both of its text boxes. The co-heated area share field is shown instead.
            Case 5, 6, 8, 10, 12
                Label_Raumweise_bedarfsgefuehrt.Visible = False
                Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Visible = False
                Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Visible = False
                Label_Anteil_mitbeheizte_Flaeche.Visible = True
                Text_Anteil_mitbeheizte_Flaeche.Visible = True

            ' Code 14 is the mirror case: the room-wise demand-controlled fields are shown and the
            ' co-heated area share is hidden. Any other code leaves both sets as designed.
            Case 14
                Label_Raumweise_bedarfsgefuehrt.Visible = True
                Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Visible = True
                Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Visible = True
                Label_Anteil_mitbeheizte_Flaeche.Visible = False
                Text_Anteil_mitbeheizte_Flaeche.Visible = False

        End Select

        'Bezeichnung der Buttons im Close-Tab
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        ' The OK button takes the Save caption rather than an OK caption.
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

    End Sub
#End Region

End Class
