' Partial form code that rebuilds dependent combo boxes whenever the part-load control selection
' changes, with one handler for the direct system and one for the indirect system. The item data
' of the chosen entry decides which cooling-water inlet entries (constant, variable) and which
' refrigerant entries are listed, and SetItemData tags each entry with a code. A third handler
' writes the reference system description when the program type and energy legislation codes
' match. Text boxes select their whole content on entry.
Option Strict Off
Option Explicit On

Imports Infragistics.Win

Partial Public Class Form_Anlage_Klima_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The selected entry's item data drives everything here. i counts the entries added to the
    ''' cooling-water list and also serves as the row index passed to SetItemData.
    ''' </summary>
    Private Sub Auswahl_Teillastregelung_Direkt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Teillastregelung_Direkt.SelectedIndexChanged
        Dim i As Single = 0

        Dim iAuswahl As Single = GetItemData(Auswahl_Teillastregelung_Direkt, Auswahl_Teillastregelung_Direkt.SelectedIndex)

        Select Case iAuswahl
            ' Only codes 1 to 7 clear the cooling-water list. For other codes, such as 11 to 17,
            ' the old items stay, because the two blocks below also match only inside 1 to 7.
            Case 1 To 7 : Auswahl_Kuehlwassereintritt_Direkt.Items.Clear()
        End Select

        Select Case iAuswahl
            ' Code 6 gets no constant entry and code 4 gets no variable entry. Example: code 3
            ' adds constant at row 0 (data 0) and variable at row 1 (data 1), leaving i = 2. Code
            ' 6 adds only variable, at row 0 with data 1.
            Case 1, 2, 3, 4, 5, 7
                Auswahl_Kuehlwassereintritt_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_konstant))
                SetItemData(Auswahl_Kuehlwassereintritt_Direkt, CInt(i), 0)
                i = i + 1
        End Select

        Select Case iAuswahl
            Case 2, 3, 5, 6, 7
                Auswahl_Kuehlwassereintritt_Direkt.Items.Add(MySprache(My.Settings.Beschriftung_variabel))
                SetItemData(Auswahl_Kuehlwassereintritt_Direkt, CInt(i), 1)
                i = i + 1
        End Select

        ' The first row is selected only if something was added, so codes outside 1 to 7 keep the
        ' previous cooling-water selection.
        If i > 0 Then
            Auswahl_Kuehlwassereintritt_Direkt.SelectedIndex = 0
        End If

        ' Each refrigerant keeps a fixed data code whatever its row: R134a 0, R407C 1, R410A 2,
        ' R717 3, R22 4. R22 therefore sits at row 3 but carries data 4. Keep these codes when
        ' reordering entries.
        Auswahl_Kaeltemittel_Direkt.Items.Clear()
        If iAuswahl = 1 Or iAuswahl = 2 Or iAuswahl = 3 Or iAuswahl = 4 Then
            Auswahl_Kaeltemittel_Direkt.Items.Add("R134a") : SetItemData(Auswahl_Kaeltemittel_Direkt, 0, 0)
            Auswahl_Kaeltemittel_Direkt.Items.Add("R407C") : SetItemData(Auswahl_Kaeltemittel_Direkt, 1, 1)
            Auswahl_Kaeltemittel_Direkt.Items.Add("R410A") : SetItemData(Auswahl_Kaeltemittel_Direkt, 2, 2)
            Auswahl_Kaeltemittel_Direkt.Items.Add("R22") : SetItemData(Auswahl_Kaeltemittel_Direkt, 3, 4)
        ElseIf iAuswahl = 5 Then
            Auswahl_Kaeltemittel_Direkt.Items.Add("R134a") : SetItemData(Auswahl_Kaeltemittel_Direkt, 0, 0)
            Auswahl_Kaeltemittel_Direkt.Items.Add("R407C") : SetItemData(Auswahl_Kaeltemittel_Direkt, 1, 1)
            Auswahl_Kaeltemittel_Direkt.Items.Add("R717") : SetItemData(Auswahl_Kaeltemittel_Direkt, 2, 3)
            Auswahl_Kaeltemittel_Direkt.Items.Add("R22") : SetItemData(Auswahl_Kaeltemittel_Direkt, 3, 4)
        ElseIf iAuswahl = 6 Then
            Auswahl_Kaeltemittel_Direkt.Items.Add("R134a") : SetItemData(Auswahl_Kaeltemittel_Direkt, 0, 0)
            Auswahl_Kaeltemittel_Direkt.Items.Add("R22") : SetItemData(Auswahl_Kaeltemittel_Direkt, 1, 4)
        ElseIf iAuswahl = 7 Or iAuswahl = 11 Or iAuswahl = 12 Or iAuswahl = 13 Or _
               iAuswahl = 14 Or iAuswahl = 15 Or iAuswahl = 16 Or iAuswahl = 17 Then
            ' Code 7 and codes 11 to 17 get one blank entry with data 0 instead of a refrigerant
            ' list.
            Auswahl_Kaeltemittel_Direkt.Items.Add("") : SetItemData(Auswahl_Kaeltemittel_Direkt, 0, 0)
        End If
        ' This runs for every code, after whichever branch filled the list.
        Auswahl_Kaeltemittel_Direkt.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Mirrors the direct handler for the indirect controls. The cooling-water logic is identical,
    ''' but the refrigerant branches differ for codes above 7.
    ''' </summary>
    Private Sub Auswahl_Teillastregelung_Indirekt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Teillastregelung_Indirekt.SelectedIndexChanged
        Dim i As Single = 0

        Dim iAuswahl As Single = GetItemData(Auswahl_Teillastregelung_Indirekt, Auswahl_Teillastregelung_Indirekt.SelectedIndex)

        Select Case iAuswahl
            Case 1 To 7 : Auswahl_Kuehlwassereintritt_Indirekt.Items.Clear()
        End Select

        Select Case iAuswahl
            Case 1, 2, 3, 4, 5, 7
                Auswahl_Kuehlwassereintritt_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_konstant))
                SetItemData(Auswahl_Kuehlwassereintritt_Indirekt, CInt(i), 0)
                i = i + 1
        End Select

        Select Case iAuswahl
            Case 2, 3, 5, 6, 7
                Auswahl_Kuehlwassereintritt_Indirekt.Items.Add(MySprache(My.Settings.Beschriftung_variabel))
                SetItemData(Auswahl_Kuehlwassereintritt_Indirekt, CInt(i), 1)
                i = i + 1
        End Select

        If i > 0 Then
            Auswahl_Kuehlwassereintritt_Indirekt.SelectedIndex = 0
        End If

        Auswahl_Kaeltemittel_Indirekt.Items.Clear()
        If iAuswahl = 1 Or iAuswahl = 2 Or iAuswahl = 3 Or iAuswahl = 4 Then
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R134a") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 0, 0)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R407C") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 1, 1)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R410A") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 2, 2)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R22") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 3, 4)
        ElseIf iAuswahl = 5 Then
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R134a") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 0, 0)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R407C") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 1, 1)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R717") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 2, 3)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R22") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 3, 4)
        ElseIf iAuswahl = 6 Then
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R134a") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 0, 0)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R22") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 1, 4)
        ElseIf iAuswahl = 11 Or iAuswahl = 12 Then
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R134a") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 0, 0)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R407C") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 1, 1)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R410A") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 2, 2)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R22") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 3, 4)
        ElseIf iAuswahl = 13 Then
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R134a") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 0, 0)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R407C") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 1, 1)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R717") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 2, 3)
            Auswahl_Kaeltemittel_Indirekt.Items.Add("R22") : SetItemData(Auswahl_Kaeltemittel_Indirekt, 3, 4)
        End If
        Auswahl_Kaeltemittel_Indirekt.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The description changes only when the type is 6, the legislation code is one of those
    ''' listed, and the selected item data is 1. Otherwise the existing text is left as it is.
    ''' </summary>
    Private Sub Auswahl_Referenzanlage_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Auswahl_Referenzanlage.SelectedIndexChanged

        Dim Auswahl As Single = GetItemData(Auswahl_Referenzanlage, Auswahl_Referenzanlage.SelectedIndex)

        If VB_Version.Typ = 6 Then

            ' Legislation codes 5 and 6 use one description setting, and the even codes 8 to 14
            ' use the other.
            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                Case 5, 6
                    Select Case Auswahl
                        Case 1
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Klima_1_2009)
                    End Select
                Case 8, 10, 12, 14
                    Select Case Auswahl
                        Case 1
                            Text_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Referenzanlage_Klima_1_2020)
                    End Select
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Only the Enter event of Text_Bezeichnung is wired here. The sender is passed on, so
    ''' Text_Markieren acts on whichever control raised the event.
    ''' </summary>
    Private Sub Text_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
   Text_Bezeichnung.Enter
        Text_Markieren(eventSender)
    End Sub

    'Text_Enter markiert automatisch ganze Texte
    Private Sub Text_Markieren(ByVal sender As Object)

        ' With Option Strict Off, the With block on an Object binds Select and Text late, at run
        ' time. Any exception, such as a sender lacking those members, is caught and ignored, so
        ' entering the field never fails.
        Try
            With sender
                ' Selects from position 0 over the full length, so typing replaces the whole text.
                ' For example, "Halle" becomes Select(0, 5).
                .Select(0, .Text.Length)
            End With

        Catch ex As Exception

        End Try

    End Sub

End Class
