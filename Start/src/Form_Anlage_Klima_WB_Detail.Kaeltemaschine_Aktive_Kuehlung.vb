' Refills the active-cooling control-mode list each time a different chiller type is chosen, and
' marks the whole text when the description box gains focus. The chosen type's item data picks a
' case that adds two control modes, each tagged with item data equal to its position. The first
' mode is then preselected. Any error is shown in a message box and the handler ends.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar.Controls
Imports System.Drawing
Imports System.Drawing.Point
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form_Anlage_Klima_WB_Detail
    Inherits System.Windows.Forms.Form

#Region "Subs zur Auswahl"

    ' Listen für die Combobox-Auswahl zu Temperatur_Stufen befüllen
    Private Sub Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.SelectedIndexChanged

        Try
            ' The item data is a whole number, so the Single compares exactly against the integer
            ' cases below.
            Dim Kaeltemaschine_Art As Single


            ' Uses the item data rather than the visible index, so the type code does not depend
            ' on the order of entries in the type list.
            Kaeltemaschine_Art = VB6.Support.GetItemData(Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung, Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.SelectedIndex)


            ' Clearing first keeps entries from a previous type from piling up when the type is
            ' changed again.
            Auswahl_Regelung_Aktive_Kuehlung.Items.Clear()

            ' Für "Kühlung aktiv in Anzahl Regelung befüllen
            Select Case Kaeltemaschine_Art
                ' Every case adds exactly two entries and tags them 0 and 1, so code reading the
                ' item data gets 0 or 1 whatever the wording; types 0, 4 and 7 share the same
                ' labels.
                Case 0
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("taktend")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 0, 0)
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("invertergeregelt")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 1, 1)

                Case 1
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("taktent, ohne Kühlgrenze")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 0, 0)
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("taktend, Kühlgrenze 20°C")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 1, 1)

                Case 2
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("taktend")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 0, 0)
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("Digital Scroll")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 1, 1)

                Case 3
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("taktend")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 0, 0)
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("Digital Scroll")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 1, 1)

                Case 4
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("taktend")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 0, 0)
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("invertergeregelt")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 1, 1)


                Case 5
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("Split taktend")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 0, 0)
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("Split invertergeregelt")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 1, 1)

                Case 6
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("Multi-Split taktend")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 0, 0)
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("Multi-Split invertergeregelt")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 1, 1)

                Case 7
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("taktend")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 0, 0)
                    Auswahl_Regelung_Aktive_Kuehlung.Items.Add("invertergeregelt")
                    VB6.Support.SetItemData(Auswahl_Regelung_Aktive_Kuehlung, 1, 1)

            End Select

            ' For a type code outside 0 to 7 the list stays empty, so setting index 0 throws and
            ' lands in the Catch below.
            Auswahl_Regelung_Aktive_Kuehlung.SelectedIndex = 0
        Catch ex As Exception
            ' Message and stack trace are shown together, and the regulation list is left as far
            ' as it got.
            MsgBox(ex.Message + "/" + ex.StackTrace)
        End Try
    End Sub

#End Region

#Region "Allgemeine Subs"
    Private Sub Text_Enter(sender As Object, e As EventArgs) Handles Text_Bezeichnung.Enter
        Text_Markieren(sender)
    End Sub
    ''' <summary>
    ''' Late-bound through Object, so any control with Select and Text works; failures, such as a
    ''' sender lacking these members, are swallowed silently.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                ' Marks from position 0 over the full length, e.g. "Anlage 1" gives Select(0, 8),
                ' so typing replaces the old text.
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception
        End Try
    End Sub

#End Region


End Class
