' Lets the user pick a type for one entry of the shared VB_Bauteilaufbauten array and derives two
' values from that type. The constructor fills the combo box with 14 localized labels whose item
' data runs 0 to 13. Load then preselects the stored type. OK writes the chosen type back together
' with matching RSIWert and RSEWert values, and the form stays open while the type is 0.
Imports Microsoft.VisualBasic.Compatibility
Public Class Form_Bauteil_Bauteilaufbauten_Typ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index into VB_Bauteilaufbauten, held as Single; every access rounds it with CInt.
    ''' </summary>
    Dim VB_Nummer_Bauteil As Single

    Public Sub New(ByVal Nummer_Bauteil As Single)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        VB_Nummer_Bauteil = Nummer_Bauteil
        Me.Text = MySprache(My.Settings.Beschriftung_Tab_Grundeinstellung)
        Group_Bauteiltyp.Text = MySprache(My.Settings.Beschriftung_Typ)

        Label_Typ.Text = MySprache(My.Settings.Beschriftung_Typ)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_0))
        ' Each entry's item data equals its position, so GetItemData returns the list index; the
        ' numbers must stay aligned with the Select Case in Button_OK_Click.
        VB6.SetItemData(Auswahl_Typ, 0, 0)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_1))
        VB6.SetItemData(Auswahl_Typ, 1, 1)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Abseitenwand))
        VB6.SetItemData(Auswahl_Typ, 2, 2)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_3))
        VB6.SetItemData(Auswahl_Typ, 3, 3)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_4))
        VB6.SetItemData(Auswahl_Typ, 4, 4)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_5))
        VB6.SetItemData(Auswahl_Typ, 5, 5)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_6))
        VB6.SetItemData(Auswahl_Typ, 6, 6)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_7))
        VB6.SetItemData(Auswahl_Typ, 7, 7)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_8))
        VB6.SetItemData(Auswahl_Typ, 8, 8)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_9))
        VB6.SetItemData(Auswahl_Typ, 9, 9)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_10))
        VB6.SetItemData(Auswahl_Typ, 10, 10)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_11))
        VB6.SetItemData(Auswahl_Typ, 11, 11)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_12))
        VB6.SetItemData(Auswahl_Typ, 12, 12)
        Auswahl_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Bauteil_Typ_13))
        VB6.SetItemData(Auswahl_Typ, 13, 13)
    End Sub

    ''' <summary>
    ''' Runs after the constructor has filled the list, so the lookup can succeed.
    ''' </summary>
    Private Sub Form_Bauteil_Bauteilaufbauten_Typ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Single
        ' Compares every entry with the stored Typ; if none matches, no entry is selected.
        For i = 0 To Auswahl_Typ.Items.Count - 1 Step 1
            If VB6.GetItemData(Auswahl_Typ, CInt(i)) = VB_Bauteilaufbauten(CInt(VB_Nummer_Bauteil)).Typ Then
                Auswahl_Typ.SelectedIndex = CInt(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the type before it is checked, so the record keeps Typ 0 even when the form stays
    ''' open.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        With VB_Bauteilaufbauten(CInt(VB_Nummer_Bauteil))
            .Typ = VB6.GetItemData(Auswahl_Typ, Auswahl_Typ.SelectedIndex)
            ' Each type sets a fixed pair of values. For example, choosing the entry at index 8
            ' stores Typ 8 with RSIWert 0.1 and RSEWert 0.1.
            Select Case .Typ
                Case 1
                    .RSIWert = 0.13
                    .RSEWert = 0.04
                Case 2
                    .RSIWert = 0.13
                    .RSEWert = 0.08
                Case 3
                    .RSIWert = 0.17
                    .RSEWert = 0
                Case 4
                    .RSIWert = 0.17
                    .RSEWert = 0.04
                Case 5
                    .RSIWert = 0.1
                    .RSEWert = 0.04
                Case 6
                    .RSIWert = 0.17
                    .RSEWert = 0.04
                Case 7
                    .RSIWert = 0.13
                    .RSEWert = 0.08
                Case 8
                    .RSIWert = 0.1
                    .RSEWert = 0.1
                Case 9
                    .RSIWert = 0.17
                    .RSEWert = 0.17
                Case 10
                    .RSIWert = 0.1
                    .RSEWert = 0.04
                Case 11
                    .RSIWert = 0.13
                    .RSEWert = 0
                Case 12
                    .RSIWert = 0.17
                    .RSEWert = 0.17
                Case 13
                    .RSIWert = 0.13
                    .RSEWert = 0.13
                ' Type 0 and any other value reset both values to 0.
                Case Else
                    .RSIWert = 0
                    .RSEWert = 0
            End Select
        End With

        ' Type 0 counts as no choice made: a localized message appears and focus returns to the
        ' combo box instead of closing the form.
        If VB_Bauteilaufbauten(CInt(VB_Nummer_Bauteil)).Typ = 0 Then
            MsgBox(MySprache(My.Settings.Meldung_Typ_fehlt))
            Auswahl_Typ.Select()
        Else
            Me.Close()
        End If
    End Sub
End Class
