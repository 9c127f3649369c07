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

End Class
