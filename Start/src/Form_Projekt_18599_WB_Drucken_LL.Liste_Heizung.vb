' Builds the heating print list: it empties it, then, if a heating count is set, adds one row from
' heating input (1, 0) and registers that row's input and result lists.
Imports DLL_Structure.Class_Structure.Form_Structure
Imports System.Windows.Forms
Imports DLL_Structure.Modul_Variablen
Imports DLL_Structure.Class_Structure.Modul_Variablen_18599_WB

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form


    Private Sub Liste_Heizung_anmelden()
        Try
            Dim Bezeichnung_Heiz(100) As String
            Dim Flaeche(100) As Single

            ' Clearing first lets repeated calls rebuild the list rather than append duplicates.
            Druck_18599_WB(0).HeizungList.Clear()

            If Modul_Variablen.VB_Wohnbau_18599.Heizung_Nr(0) > 0 Then
                With Modul_Variablen.VB_Zonen_Eingaben_Heizung(1, 0)
                    Bezeichnung_Heiz(0) = .Bezeichnung
                    Flaeche(1) = .Flaeche
                    Druck_18599_WB(0).HeizungList.Add(New Class_Druck_Heizung(Bezeichnung_Heiz(0), Flaeche(1)))
                    ''Eingaben 
                    Liste_Heizung_Eingaben_18599_WB_anmelden(1, 0)
                    '' Energieausweis
                    Liste_Heizung_Ergebnisse_18599_WB_anmelden(1, 0)


                End With
            End If

        Catch ex As Exception
            ' Errors are shown with their stack trace and swallowed, leaving the list partly
            ' filled.
            MsgBox(ex.Message + ex.StackTrace)
        End Try
    End Sub

End Class
