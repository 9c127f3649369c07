' Sets up the form that imports VDI 3805 data for heating, hot water or ventilation, according to
' the constructor argument. The constructor stores that kind in VB_Quelle and sets the window
' caption. It then fills each selection combo box with fixed entries and their item-data codes.
' Finally it hides, disables or enables input fields and selection buttons to suit the kind. An
' exception during setup is shown in a message box instead of being thrown, so the form is still
' created, possibly only partly configured.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_4701_10_VDI_3805
    Inherits System.Windows.Forms.Form

    Private VB_VDI_Anzahl As Integer = 1000
    ''' <summary>
    ''' VB arrays are declared by upper bound, so this holds six slots, indices 0 through 5.
    ''' </summary>
    Private TreeNodes_Level(5) As TreeNode

    ''' <summary>
    ''' Typ 1, 2 and 3 match the heating, hot-water and ventilation captions; any other value keeps
    ''' the designer caption and leaves every control visible and enabled.
    ''' </summary>
    Public Sub New(ByVal Typ As Integer)
        MyBase.New()
        ' Must run before the Try block, because every control used below is created here.
        Me.InitializeComponent()

        Try
            ' Stored first, so the import kind is kept even if a later step throws.
            VB_Quelle = Typ
            Select Case Typ
                Case 1
                    Me.Text = "Datenimport VDI 3805-Heizung"
                Case 2
                    Me.Text = "Datenimport VDI 3805-Warmwasser"
                Case 3
                    Me.Text = "Datenimport VDI 3805-Lüftung"
            End Select

            Auswahl_Speichertyp.Items.Add("Trinkwasserspeicher")
            ' SetItemData attaches an integer code to the item at the given index, so each call
            ' must follow the Add that put the item at that position; these codes start at 1.
            SetItemData(Auswahl_Speichertyp, 0, 1)
            Auswahl_Speichertyp.Items.Add("Solar-/Puffer-/Kombispeicher")
            SetItemData(Auswahl_Speichertyp, 1, 2)
            Auswahl_Speichertyp.SelectedIndex = 0


            Auswahl_WE_Speichertyp.Items.Add("Trinkwasserspeicher")
            SetItemData(Auswahl_WE_Speichertyp, 0, 1)
            Auswahl_WE_Speichertyp.Items.Add("Solar-/Puffer-/Kombispeicher")
            SetItemData(Auswahl_WE_Speichertyp, 1, 2)
            Auswahl_WE_Speichertyp.SelectedIndex = 0

            Auswahl_Waermepumpentyp.Items.Add("Sole/Wasser Wärmepumpe")
            SetItemData(Auswahl_Waermepumpentyp, 0, 1)
            Auswahl_Waermepumpentyp.Items.Add("Wasser/Wasser Wärmepumpe")
            SetItemData(Auswahl_Waermepumpentyp, 1, 2)
            Auswahl_Waermepumpentyp.Items.Add("Luft/Wasser Wärmepumpe")
            SetItemData(Auswahl_Waermepumpentyp, 2, 3)
            Auswahl_Waermepumpentyp.SelectedIndex = 0

            Auswahl_Waermepumpe_Systemtemperatur.Items.Add("55°C/45°C")
            ' Unlike the type lists, the temperature codes start at 0 and equal the item index.
            SetItemData(Auswahl_Waermepumpe_Systemtemperatur, 0, 0)
            Auswahl_Waermepumpe_Systemtemperatur.Items.Add("35°C/28°C")
            SetItemData(Auswahl_Waermepumpe_Systemtemperatur, 1, 1)
            Auswahl_Waermepumpe_Systemtemperatur.SelectedIndex = 0
            ' Hot-water import does not ask for a heat-pump system temperature.
            If Typ = 2 Then Label_Waermepumpe_Systemtemperatur.Visible = False
            If Typ = 2 Then Auswahl_Waermepumpe_Systemtemperatur.Visible = False


            Auswahl_Solartyp.Items.Add("Flachkollektor")
            SetItemData(Auswahl_Solartyp, 0, 1)
            Auswahl_Solartyp.Items.Add("Röhrenkollektor")
            SetItemData(Auswahl_Solartyp, 1, 2)
            Auswahl_Solartyp.SelectedIndex = 0


            Auswahl_Waermeerzeugertyp.Items.Add("Niedertemperatur-Kessel")
            SetItemData(Auswahl_Waermeerzeugertyp, 0, 1)
            Auswahl_Waermeerzeugertyp.Items.Add("Brennwert-Kessel")
            SetItemData(Auswahl_Waermeerzeugertyp, 1, 2)
            Auswahl_Waermeerzeugertyp.SelectedIndex = 0

            Auswahl_Waermeerzeuger_Energietraeger.Items.Add("Erdgas E")
            SetItemData(Auswahl_Waermeerzeuger_Energietraeger, 0, 1)
            Auswahl_Waermeerzeuger_Energietraeger.Items.Add("Heizöl EL")
            SetItemData(Auswahl_Waermeerzeuger_Energietraeger, 1, 2)
            Auswahl_Waermeerzeuger_Energietraeger.SelectedIndex = 0

            Auswahl_Waermeerzeuger_Systemtemperatur.Items.Add("70°C/55°C")
            SetItemData(Auswahl_Waermeerzeuger_Systemtemperatur, 0, 0)
            Auswahl_Waermeerzeuger_Systemtemperatur.Items.Add("55°C/45°C")
            SetItemData(Auswahl_Waermeerzeuger_Systemtemperatur, 1, 1)
            Auswahl_Waermeerzeuger_Systemtemperatur.Items.Add("35°C/28°C")
            SetItemData(Auswahl_Waermeerzeuger_Systemtemperatur, 2, 2)
            ' Preselects the third entry, 35°C/28°C, whose code is 2.
            Auswahl_Waermeerzeuger_Systemtemperatur.SelectedIndex = 2
            If Typ = 2 Then Label_Waermeerzeuger_Systemtemperatur.Visible = False
            If Typ = 2 Then Auswahl_Waermeerzeuger_Systemtemperatur.Visible = False

            ' Labels come from settings passed through MySprache; no SelectedIndex is set for the
            ' two ventilation lists, so they open with nothing selected.
            Auswahl_Lueftung_Versorgung.Items.Add(MySprache(My.Settings.Beschriftung_Zentral))
            SetItemData(Auswahl_Lueftung_Versorgung, 0, 0)
            Auswahl_Lueftung_Versorgung.Items.Add(MySprache(My.Settings.Beschriftung_Dezentral))
            SetItemData(Auswahl_Lueftung_Versorgung, 1, 1)

            Auswahl_Lueftung_Ventilator.Items.Add("DC")
            SetItemData(Auswahl_Lueftung_Ventilator, 0, 0)
            Auswahl_Lueftung_Ventilator.Items.Add("AC")
            SetItemData(Auswahl_Lueftung_Ventilator, 1, 1)

            ' Heating disables full-load efficiency and hot-water power input, hot water disables
            ' part-load efficiency and heating power input, and ventilation leaves all four
            ' enabled.
            If Typ = 1 Then Label_Waermeerzeuger_Vollastwirkungsgrad.Enabled = False
            If Typ = 1 Then Text_Waermeerzeuger_Vollastwirkungsgrad.Enabled = False

            If Typ = 1 Then Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Enabled = False
            If Typ = 1 Then Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Enabled = False

            If Typ = 2 Then Label_Waermeerzeuger_Teillastwirkungsgrad.Enabled = False
            If Typ = 2 Then Text_Waermeerzeuger_Teillastwirkungsgrad.Enabled = False

            If Typ = 2 Then Label_Waermeerzeuger_Leistungsaufnahme_Heizung.Enabled = False
            If Typ = 2 Then Text_Waermeerzeuger_Leistungsaufnahme_Heizung.Enabled = False

            Group_Auswahl.Visible = True

            ' Heating disables only button 4, ventilation disables buttons 1 to 4, and hot water
            ' keeps them all enabled.
            If Typ = 1 Then Button_Auswahl_4.Enabled = False
            If Typ = 3 Then Button_Auswahl_1.Enabled = False
            If Typ = 3 Then Button_Auswahl_2.Enabled = False
            If Typ = 3 Then Button_Auswahl_3.Enabled = False
            If Typ = 3 Then Button_Auswahl_4.Enabled = False

        Catch ex As Exception
            ' Shows the message and stack trace, then lets the constructor finish normally.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Left empty; all setup happens in the constructor.
    ''' </summary>
    Private Sub Form_Anlage_4701_10_VDI_3805_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


End Class
