Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports Infragistics.Shared

Partial Public Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the material database (Material\uebersicht.EnM and its group files, the format the
    ''' material editor Form_Allgemeines_Baustoff reads and writes) into the VB_BT_ arrays and
    ''' lists it in TreeView_DIN: one node per group, one child per material. Every node carries
    ''' the group index as Name and the material index as Tag (0 on group nodes), as the tree
    ''' handlers expect.
    ''' </summary>
    Private Sub Material_Datein_lesen()
        Dim Version As String = ""
        Dim Name As String = ""
        Try
            ReDim DB_Materialgruppen(20)
            ReDim DB_MaterialgruppenDatei(20)
            DB_MaterialgruppenAnzahl = 0
            TreeView_DIN.Nodes.Clear()

            Dim Pfad As String = VB_Version.DatenPfadVorlagen & "\Material\"
            Dim Datei As Integer = FreeFile()
            FileOpen(Datei, Pfad & "uebersicht.EnM", OpenMode.Input)
            Input(Datei, Version)
            If Version = "EnEV-PRO" Then
                Input(Datei, DB_MaterialgruppenAnzahl)
                For A As Integer = 0 To CInt(DB_MaterialgruppenAnzahl) - 1
                    Input(Datei, DB_Materialgruppen(A))
                    Input(Datei, DB_MaterialgruppenDatei(A))
                Next
            End If
            FileClose(Datei)

            TreeView_DIN.Nodes.Add("-1", MySprache(My.Settings.Beschriftung_Luftschicht)).Tag = 0
            For A As Integer = 0 To CInt(DB_MaterialgruppenAnzahl) - 1
                Dim Gruppe As TreeNode = TreeView_DIN.Nodes.Add(CStr(A), DB_Materialgruppen(A))
                Gruppe.Tag = 0
                Datei = FreeFile()
                FileOpen(Datei, Pfad & DB_MaterialgruppenDatei(A), OpenMode.Input)
                Input(Datei, Version)
                If Version = "EnEV-PRO" Then
                    Dim Anzahl As Integer
                    Input(Datei, Name)
                    Input(Datei, Anzahl)
                    For i As Integer = 1 To Anzahl
                        Input(Datei, VB_BT_BEZEICHNUNG(A, i))
                        Input(Datei, VB_BT_DICHTE(A, i))
                        Input(Datei, VB_BT_CWIRK(A, i))
                        Input(Datei, VB_BT_Lambda(A, i))
                        Input(Datei, VB_BT_Schraffur(A, i))
                        Input(Datei, VB_BT_MueMin(A, i))
                        Input(Datei, VB_BT_MueMax(A, i))
                        Gruppe.Nodes.Add(CStr(A), VB_BT_BEZEICHNUNG(A, i)).Tag = i
                    Next
                End If
                FileClose(Datei)
            Next
        Catch ex As Exception
            MsgBox(ex.Message & " / " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the chosen database material in the layer input fields. A group node (Nummer 0)
    ''' changes nothing.
    ''' </summary>
    Private Sub TreeView_DIN_Selektieren(ByVal Gruppe As Single, ByVal Nummer As Single)
        ' The air-layer node (group -1) shows the air-layer fields instead of the material fields.
        Panel_Schichtauswahl_Luftschicht.Visible = (Gruppe < 0)
        Panel_Schichtauswahl_Material.Visible = Not Panel_Schichtauswahl_Luftschicht.Visible
        If Nummer < 1 Then Exit Sub
        TextBox_Schichtauswahl_Bezeichnung.Text = VB_BT_BEZEICHNUNG(Gruppe, Nummer)
        TextBox_Schichtauswahl_Dichte.Text = VB_BT_DICHTE(Gruppe, Nummer)
        TextBox_Schichtauswahl_C.Text = VB_BT_CWIRK(Gruppe, Nummer)
        TextBox_Schichtauswahl_Lambda.Text = VB_BT_Lambda(Gruppe, Nummer)
        TextBox_Schichtauswahl_Schraffur.Text = VB_BT_Schraffur(Gruppe, Nummer)
        TextBox_Schichtauswahl_MueMin.Text = VB_BT_MueMin(Gruppe, Nummer)
        TextBox_Schichtauswahl_MueMax.Text = VB_BT_MueMax(Gruppe, Nummer)
    End Sub

    ''' <summary>
    ''' Same as TreeView_DIN_Selektieren for a manufacturer's material, which also brings its
    ''' thickness.
    ''' </summary>
    Private Sub TreeView_Hersteller_Selektieren(ByVal Gruppe As Single, ByVal Nummer As Single)
        If Nummer < 1 Then Exit Sub
        TextBox_Schichtauswahl_Bezeichnung.Text = VB_BT_Hersteller_BEZEICHNUNG(Gruppe, Nummer)
        TextBox_Schichtauswahl_Dichte.Text = VB_BT_Hersteller_DICHTE(Gruppe, Nummer)
        TextBox_Schichtauswahl_C.Text = VB_BT_Hersteller_CWIRK(Gruppe, Nummer)
        TextBox_Schichtauswahl_Lambda.Text = VB_BT_Hersteller_Lambda(Gruppe, Nummer)
        TextBox_Schichtauswahl_Schraffur.Text = VB_BT_Hersteller_Schraffur(Gruppe, Nummer)
        TextBox_Schichtauswahl_MueMin.Text = VB_BT_Hersteller_MueMin(Gruppe, Nummer)
        TextBox_Schichtauswahl_MueMax.Text = VB_BT_Hersteller_MueMax(Gruppe, Nummer)
        TextBox_Schichtauswahl_Dicke.Text = VB_BT_Hersteller_Dicke(Gruppe, Nummer)
    End Sub

    ' The designer's Dispose: it stops the timers with the form.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Layer being edited in Box_Schicht_editieren: area (1 to 4) and slot (1 to 15).
    Private Edit_Bereich As Integer
    Private Edit_Schicht As Integer

    ''' <summary>
    ''' The layer area of the selected tab (1 to 4); the other tabs count as area 1, as in
    ''' Grafik_Aktualisieren.
    ''' </summary>
    Private Function Bereich_Aktuell() As Integer
        Dim Bereich As Integer = Me.TabSchichtbereiche.SelectedTab.Index + 1
        If Bereich > 4 Then Bereich = 1
        Return Bereich
    End Function

    Private Function Schichtentabelle(ByVal Bereich As Integer) As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Select Case Bereich
            Case 2 : Return Schichtentabelle_Schichtbereich_2
            Case 3 : Return Schichtentabelle_Schichtbereich_3
            Case 4 : Return Schichtentabelle_Schichtbereich_4
            Case Else : Return Schichtentabelle_Schichtbereich_1
        End Select
    End Function

    ''' <summary>
    ''' Puts a layer into the first empty slot of the active area, closes the material database and
    ''' recalculates.
    ''' </summary>
    Private Sub Schicht_Hinzufuegen(ByVal Schicht As VarSchichtaufbau)
        Dim Bereich As Integer = Bereich_Aktuell()
        For i As Integer = 1 To 15
            If Bauteilaufbau.Schichtaufbau(Bereich, i).Material = "" Then
                Bauteilaufbau.Schichtaufbau(Bereich, i) = Schicht
                Exit For
            End If
        Next
        Me.Frame_Materialdatenbank.Visible = False
        Me.GlaserControl1.Visible = True
        Alles_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Inserts the material shown in the database fields, with the thickness typed in metres.
    ''' </summary>
    Private Sub Button_Schicht_einfuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Schicht_einfuegen.Click
        If IsNumeric(TextBox_Schichtauswahl_Dicke.Text) = False Or IsNumeric(TextBox_Schichtauswahl_Lambda.Text) = False Then
            TextBox_Schichtauswahl_Dicke.Select()
            Exit Sub
        End If
        Dim Schicht As VarSchichtaufbau
        Schicht.Material = TextBox_Schichtauswahl_Bezeichnung.Text
        Schicht.Dichte = Zahl(TextBox_Schichtauswahl_Dichte.Text)
        Schicht.CWirk = Zahl(TextBox_Schichtauswahl_C.Text)
        Schicht.Lambda = CSng(TextBox_Schichtauswahl_Lambda.Text)
        Schicht.Dicke = CSng(TextBox_Schichtauswahl_Dicke.Text)
        Schicht.Muster = Zahl(TextBox_Schichtauswahl_Schraffur.Text)
        Schicht.MueMin = Zahl(TextBox_Schichtauswahl_MueMin.Text)
        Schicht.MueMax = Zahl(TextBox_Schichtauswahl_MueMax.Text)
        Schicht_Hinzufuegen(Schicht)
    End Sub

    Private Shared Function Zahl(ByVal Text As String) As Single
        If IsNumeric(Text) Then Return CSng(Text)
        Return 0
    End Function

    ''' <summary>
    ''' Inserts an unventilated air layer (type 0) or a slightly ventilated one (type 1, half the
    ''' resistance) after DIN EN ISO 6946, table 2. The heat flow is upwards (0), horizontal (1) or
    ''' downwards (2); between the thicknesses of the table the resistance is interpolated
    ''' linearly. The layer carries the conductivity d / R, so the U-value counts that resistance.
    ''' </summary>
    Private Sub Button_Luftschicht_einfuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Luftschicht_einfuegen.Click
        If IsNumeric(TextBox_Luftschichtauswahl_Dicke.Text) = False OrElse CSng(TextBox_Luftschichtauswahl_Dicke.Text) <= 0 Then
            TextBox_Luftschichtauswahl_Dicke.Select()
            Exit Sub
        End If
        Dim Dicke As Single = CSng(TextBox_Luftschichtauswahl_Dicke.Text)
        Dim R As Single = Luftschicht_Widerstand(Dicke, GetItemData(Auswahl_Luftschicht_Luftstrom, Auswahl_Luftschicht_Luftstrom.SelectedIndex))
        If GetItemData(Auswahl_Luftschicht_Typ, Auswahl_Luftschicht_Typ.SelectedIndex) = 1 Then R = R / 2
        Dim Schicht As VarSchichtaufbau
        Schicht.Material = TextBox_Luftschichtauswahl_Bezeichnung.Text
        If Schicht.Material = "" Then Schicht.Material = MySprache(My.Settings.Beschriftung_Luftschicht)
        Schicht.Dichte = 1.23
        Schicht.CWirk = 1
        Schicht.Dicke = Dicke
        Schicht.Lambda = Dicke / R
        Schicht.MueMin = 1
        Schicht.MueMax = 1
        Schicht_Hinzufuegen(Schicht)
    End Sub

    ''' <summary>
    ''' Thermal resistance in m²K/W of an unventilated air layer whose thickness is given in metres.
    ''' </summary>
    Friend Shared Function Luftschicht_Widerstand(ByVal Dicke As Single, ByVal Luftstrom As Integer) As Single
        Dim mm() As Single = {0, 5, 7, 10, 15, 25, 50, 100, 300}
        Dim Werte(,) As Single = {{0, 0.11, 0.13, 0.15, 0.16, 0.16, 0.16, 0.16, 0.16},
                                  {0, 0.11, 0.13, 0.15, 0.17, 0.18, 0.18, 0.18, 0.18},
                                  {0, 0.11, 0.13, 0.15, 0.17, 0.19, 0.21, 0.22, 0.23}}
        Dim d As Single = Dicke * 1000
        If Luftstrom < 0 Or Luftstrom > 2 Then Luftstrom = 1
        For i As Integer = 1 To 8
            If d <= mm(i) Then
                Return Werte(Luftstrom, i - 1) + (Werte(Luftstrom, i) - Werte(Luftstrom, i - 1)) * (d - mm(i - 1)) / (mm(i) - mm(i - 1))
            End If
        Next
        Return Werte(Luftstrom, 8)
    End Function

    ''' <summary>
    ''' Opens the selected layer of the active area in Box_Schicht_editieren.
    ''' </summary>
    Private Sub Schicht_Editieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_1_2.Click, Button_2_2.Click, Button_3_2.Click, Button_4_2.Click, Schichtentabelle_Schichtbereich_1.DoubleClick, Schichtentabelle_Schichtbereich_2.DoubleClick, Schichtentabelle_Schichtbereich_3.DoubleClick, Schichtentabelle_Schichtbereich_4.DoubleClick
        Edit_Bereich = Bereich_Aktuell()
        Edit_Schicht = Schichtentabelle(Edit_Bereich).Row + 1
        If Edit_Schicht < 1 Or Edit_Schicht > 15 Then Exit Sub
        With Bauteilaufbau.Schichtaufbau(Edit_Bereich, Edit_Schicht)
            TextBox_Schicht_Bezeichnung.Text = .Material
            TextBox_Schicht_Dichte.Value = Math.Min(CDec(.Dichte), TextBox_Schicht_Dichte.Maximum)
            TextBox_Schicht_Lambda.Value = Math.Min(CDec(.Lambda), TextBox_Schicht_Lambda.Maximum)
            TextBox_Schicht_C.Value = Math.Min(CDec(.CWirk), TextBox_Schicht_C.Maximum)
            TextBox_Schicht_Dicke.Value = Math.Min(CDec(.Dicke), TextBox_Schicht_Dicke.Maximum)
            TextBox_Schicht_MueMin.Value = Math.Min(CDec(.MueMin), TextBox_Schicht_MueMin.Maximum)
            TextBox_Schicht_MueMax.Value = Math.Min(CDec(.MueMax), TextBox_Schicht_MueMax.Maximum)
            For i As Integer = 0 To Combo_Schicht_Schraffur.Items.Count - 1
                If GetItemData(Combo_Schicht_Schraffur, i) = .Muster Then Combo_Schicht_Schraffur.SelectedIndex = i
            Next
        End With
        Box_Schicht_editieren.Visible = True
        Box_Schicht_editieren.BringToFront()
        TextBox_Schicht_Bezeichnung.Select()
    End Sub

    Private Sub Button_Schicht_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Schicht_OK.Click
        With Bauteilaufbau.Schichtaufbau(Edit_Bereich, Edit_Schicht)
            .Material = TextBox_Schicht_Bezeichnung.Text
            .Dichte = TextBox_Schicht_Dichte.Value
            .Lambda = TextBox_Schicht_Lambda.Value
            .CWirk = TextBox_Schicht_C.Value
            .Dicke = TextBox_Schicht_Dicke.Value
            .MueMin = TextBox_Schicht_MueMin.Value
            .MueMax = TextBox_Schicht_MueMax.Value
            If Combo_Schicht_Schraffur.SelectedIndex >= 0 Then .Muster = GetItemData(Combo_Schicht_Schraffur, Combo_Schicht_Schraffur.SelectedIndex)
        End With
        Box_Schicht_editieren.Visible = False
        Alles_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Deletes the selected layer after asking; the layers below it move up one slot.
    ''' </summary>
    Private Sub Schicht_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_1_3.Click, Button_2_3.Click, Button_3_3.Click, Button_4_3.Click
        Dim Bereich As Integer = Bereich_Aktuell()
        Dim Nr As Integer = Schichtentabelle(Bereich).Row + 1
        If Nr < 1 Or Nr > 15 Then Exit Sub
        With Bauteilaufbau
            If .Schichtaufbau(Bereich, Nr).Material = "" Then Exit Sub
            If MsgBox(MySprache(My.Settings.Meldung_Schicht_loeschen_Teil_1) & .Schichtaufbau(Bereich, Nr).Material & " " & MySprache(My.Settings.Meldung_Schicht_loeschen_Teil_2), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung)) = MsgBoxResult.No Then Exit Sub
            For i As Integer = Nr To 14
                .Schichtaufbau(Bereich, i) = .Schichtaufbau(Bereich, i + 1)
            Next
            .Schichtaufbau(Bereich, 15) = New VarSchichtaufbau
        End With
        Alles_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Loads the layers of a construction file (.RBT, its first area) into the active area. The
    ''' file is read into slot 0 of VB_Bauteilaufbauten, which is emptied again afterwards.
    ''' </summary>
    Private Sub Bereich_Laden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_1_4.Click, Button_2_4.Click, Button_3_4.Click, Button_4_4.Click
        Dim Bereich As Integer = Bereich_Aktuell()
        Variablen_Bauteilaufbauten_Neu(0, 0)
        BauteilLaden_Bauteilaufbauten(0)
        If VB_Bauteilaufbauten(0).Bezeichnung <> "" Then
            For i As Integer = 1 To 15
                Bauteilaufbau.Schichtaufbau(Bereich, i) = VB_Bauteilaufbauten(0).Schichtaufbau(1, i)
            Next
        End If
        Variablen_Bauteilaufbauten_Neu(0, 0)
        Alles_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Saves the layers of the active area as a construction file (.RBT) of its own, in its first
    ''' area, named after this construction.
    ''' </summary>
    Private Sub Bereich_Speichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_1_5.Click, Button_2_5.Click, Button_3_5.Click, Button_4_5.Click
        Dim Bereich As Integer = Bereich_Aktuell()
        Felder_Auslesen()
        Variablen_Bauteilaufbauten_Neu(0, 0)
        With VB_Bauteilaufbauten(0)
            .Bezeichnung = Bauteilaufbau.Bezeichnung
            .Typ = Bauteilaufbau.Typ
            .RSIWert = Bauteilaufbau.RSIWert
            .RSEWert = Bauteilaufbau.RSEWert
            For i As Integer = 1 To 15
                .Schichtaufbau(1, i) = Bauteilaufbau.Schichtaufbau(Bereich, i)
            Next
        End With
        BauteilSpeichern_Bauteilaufbauten(0)
        Variablen_Bauteilaufbauten_Neu(0, 0)
    End Sub

    ''' <summary>
    ''' Empties all layers of the active area after asking.
    ''' </summary>
    Private Sub Bereich_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_1_6.Click, Button_2_6.Click, Button_3_6.Click, Button_4_6.Click
        Dim Bereich As Integer = Bereich_Aktuell()
        If MsgBox(MySprache(My.Settings.Meldung_Daten_Ueberschreiben), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung)) = MsgBoxResult.No Then Exit Sub
        For i As Integer = 1 To 15
            Bauteilaufbau.Schichtaufbau(Bereich, i) = New VarSchichtaufbau
        Next
        Alles_Aktualisieren()
    End Sub

End Class
