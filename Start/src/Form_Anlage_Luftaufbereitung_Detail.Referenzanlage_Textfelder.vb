' Event handlers for a window that edits an air-handling plant: they show a text describing the
' chosen reference plant and control how text in the input fields gets selected. When the
' reference plant selection changes, the number stored with the selected entry picks one of six
' description settings, and the building-legislation code of the general non-residential data
' decides which of two setting groups applies. The Enter handlers select a field's whole text
' through a shared helper, and clicking the name field switches between selecting everything and
' placing the caret at the end.
#Region "Imports"

Imports Microsoft.VisualBasic.Compatibility

#End Region

Partial Public Class Form_Anlage_Luftaufbereitung_Detail
    Inherits System.Windows.Forms.Form

    Private Sub Auswahl_Referenzanlage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Auswahl_Referenzanlage.SelectedIndexChanged

        ' The number stored with the entry decides the text, not its position in the list. Only
        ' the whole values 1 to 6 match a case, so any other value leaves the description
        ' unchanged.
        Dim Auswahl As Single = VB6.GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)



        ' Only the non-residential program type (6) sets the description. Other types leave the label as it
        ' was.
        Select Case VB_Version.Typ

            Case 6

                Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

                    ' Codes 5 and 6 share the first group of settings, and codes 8, 10, 12 and 14
                    ' share the second. Any other code leaves the description unchanged. For
                    ' example, entry number 3 with code 10 shows Referenzanlage_Lueftung_3_2020.
                    Case 5, 6

                        Select Case Auswahl
                            Case 1
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_1_2009)
                            Case 2
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_2_2009)
                            Case 3
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_3_2009)
                            Case 4
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_4_2009)
                            Case 5
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_5_2009)
                            Case 6
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_6_2009)
                        End Select


                    Case 8, 10, 12, 14

                        Select Case Auswahl
                            Case 1
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_1_2020)
                            Case 2
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_2_2020)
                            Case 3
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_3_2020)
                            Case 4
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_4_2020)
                            Case 5
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_5_2020)
                            Case 6
                                Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Lueftung_6_2020)
                        End Select

                End Select


        End Select

    End Sub

    ''' <summary>
    ''' The sender is an Object, so SelectedText, SelectAll and Select are resolved at run time.
    ''' With no selection, a click selects all the text. With a selection, a click clears it and
    ''' puts the caret after the last character.
    ''' </summary>
    Private Sub Textfelder_Markieren(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Click
        With sender
            If .SelectedText.Length = 0 Then
                .SelectAll()
            Else
                .Select(.Text.Length, 0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Both fields use the same selection helper, so either one has its whole text selected when it
    ''' gains focus.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                                                                      Text_Anlagenspezifische_Zulufttemperatur.Enter, _
                                                                                      Text_Bezeichnung.Enter

        Text_Markieren(sender)

    End Sub
    ''' <summary>
    ''' Select(0, length) covers the whole text. The calls are resolved at run time, and any
    ''' exception they raise is caught and ignored, so entering the field still works.
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        Try
            With sender
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub

End Class
