' Fills the form's grids from Bauteilaufbau and handles input events of the layer editor.
' Tabelle_Aktualisieren writes captions, surface resistances and 15 layer rows into each of four
' pairs of grids, then lists the assignments that have a Gruppe. Each caption is the text
' MySprache returns for a key stored in My.Settings. The percentage controls and the tab strip
' call Alles_Aktualisieren, and the percentage controls do so only once VB_Bauteil_geladen is
' True. Key presses in seven numeric boxes are limited to digits, backspace and a single comma,
' and closing the form passes its Name to formschliessen.
Option Explicit On

Imports System.ComponentModel

Partial Public Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites every cell it touches from Bauteilaufbau on each call without clearing the grids
    ''' first. The four layer-area blocks are identical except for the first index into
    ''' Schichtaufbau and the target grids, so a change to a caption or column format must be
    ''' repeated in all four.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        ' Zaehler is a Single that serves as the layer number and as the loop variable for
        ' assignments, and every index use goes through CInt. Whole-number steps from 1 are exact
        ' in Single, so the equality test against 16 still ends each loop.
        Dim Zaehler As Single

        ' Any exception ends the update with no message. Grids written before the failing step
        ' keep their new text, and the rest keep their old text.
        Try

            With Bauteilaufbau

                ' Row 0 of the base grid gets the captions for columns 1 to 7. Column 0 of that
                ' row is not written here.
                Grundtabelle_Schichtbereich_1.TextMatrix(0, 1) = MySprache(My.Settings.Beschriftung_Material)
                Grundtabelle_Schichtbereich_1.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Tabelle_Dichte)
                Grundtabelle_Schichtbereich_1.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Lambda)
                Grundtabelle_Schichtbereich_1.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Tabelle_C)
                Grundtabelle_Schichtbereich_1.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Dicke)
                Grundtabelle_Schichtbereich_1.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_Tabelle_MueMin)
                Grundtabelle_Schichtbereich_1.TextMatrix(0, 7) = MySprache(My.Settings.Beschriftung_Tabelle_MueMax)

                ' Rows 1 and 8 are the inner and outer surface rows. Each gets its caption in
                ' column 0, the side name in column 1, and RSIWert or RSEWert with two decimals in
                ' column 3, the column the layer grid uses for Lambda.
                Grundtabelle_Schichtbereich_1.TextMatrix(1, 0) = MySprache(My.Settings.Beschriftung_Tabelle_RSI)
                Grundtabelle_Schichtbereich_1.TextMatrix(8, 0) = MySprache(My.Settings.Beschriftung_Tabelle_RSE)
                Grundtabelle_Schichtbereich_1.TextMatrix(1, 1) = MySprache(My.Settings.Beschriftung_Innenseite)
                Grundtabelle_Schichtbereich_1.TextMatrix(8, 1) = MySprache(My.Settings.Beschriftung_Aussenseite)
                Grundtabelle_Schichtbereich_1.TextMatrix(1, 3) = FormatNumber(.RSIWert, 2)
                Grundtabelle_Schichtbereich_1.TextMatrix(8, 3) = FormatNumber(.RSEWert, 2)

                ' Layers 1 to 15 go to rows 0 to 14, and the loop stops when Zaehler reaches 16,
                ' so exactly 15 rows are written. For example, layer 3 lands in row 2, labelled
                ' with the layer caption, a space and 3. The grid needs at least 15 rows, and
                ' Schichtaufbau must accept a second index up to 15.
                Zaehler = 1
                Do
                    Schichtentabelle_Schichtbereich_1.TextMatrix(CInt(Zaehler - 1), 0) = MySprache(My.Settings.Beschriftung_Tabelle_Schicht) & " " & Zaehler
                    Schichtentabelle_Schichtbereich_1.TextMatrix(CInt(Zaehler - 1), 1) = .Schichtaufbau(1, Zaehler).Material
                    ' Each column has its own number of decimals: density, MueMin and MueMax have
                    ' none, Lambda has four, CWirk one and Dicke five. For example, a Dicke of
                    ' 0.0125 shows as 0.01250, with the separator taken from the regional
                    ' settings.
                    Schichtentabelle_Schichtbereich_1.TextMatrix(CInt(Zaehler - 1), 2) = FormatNumber(.Schichtaufbau(1, Zaehler).Dichte, 0)
                    Schichtentabelle_Schichtbereich_1.TextMatrix(CInt(Zaehler - 1), 3) = FormatNumber(.Schichtaufbau(1, Zaehler).Lambda, 4)
                    Schichtentabelle_Schichtbereich_1.TextMatrix(CInt(Zaehler - 1), 4) = FormatNumber(.Schichtaufbau(1, Zaehler).CWirk, 1)
                    Schichtentabelle_Schichtbereich_1.TextMatrix(CInt(Zaehler - 1), 5) = FormatNumber(.Schichtaufbau(1, Zaehler).Dicke, 5)
                    Schichtentabelle_Schichtbereich_1.TextMatrix(CInt(Zaehler - 1), 6) = FormatNumber(.Schichtaufbau(1, Zaehler).MueMin, 0)
                    Schichtentabelle_Schichtbereich_1.TextMatrix(CInt(Zaehler - 1), 7) = FormatNumber(.Schichtaufbau(1, Zaehler).MueMax, 0)
                    Zaehler += 1
                Loop Until Zaehler = 16


                '*****************************************************

                Grundtabelle_Schichtbereich_2.TextMatrix(0, 1) = MySprache(My.Settings.Beschriftung_Material)
                Grundtabelle_Schichtbereich_2.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Tabelle_Dichte)
                Grundtabelle_Schichtbereich_2.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Lambda)
                Grundtabelle_Schichtbereich_2.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Tabelle_C)
                Grundtabelle_Schichtbereich_2.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Dicke)
                Grundtabelle_Schichtbereich_2.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_Tabelle_MueMin)
                Grundtabelle_Schichtbereich_2.TextMatrix(0, 7) = MySprache(My.Settings.Beschriftung_Tabelle_MueMax)

                Grundtabelle_Schichtbereich_2.TextMatrix(1, 0) = MySprache(My.Settings.Beschriftung_Tabelle_RSI)
                Grundtabelle_Schichtbereich_2.TextMatrix(8, 0) = MySprache(My.Settings.Beschriftung_Tabelle_RSE)
                Grundtabelle_Schichtbereich_2.TextMatrix(1, 1) = MySprache(My.Settings.Beschriftung_Innenseite)
                Grundtabelle_Schichtbereich_2.TextMatrix(8, 1) = MySprache(My.Settings.Beschriftung_Aussenseite)
                Grundtabelle_Schichtbereich_2.TextMatrix(1, 3) = FormatNumber(.RSIWert, 2)
                Grundtabelle_Schichtbereich_2.TextMatrix(8, 3) = FormatNumber(.RSEWert, 2)

                ' The second area uses the same captions and formats as the first, with layers
                ' read from Schichtaufbau(2, n). RSIWert and RSEWert are the same values shown in
                ' every area.
                Zaehler = 1
                Do
                    Schichtentabelle_Schichtbereich_2.TextMatrix(CInt(Zaehler - 1), 0) = MySprache(My.Settings.Beschriftung_Tabelle_Schicht) & " " & Zaehler
                    Schichtentabelle_Schichtbereich_2.TextMatrix(CInt(Zaehler - 1), 1) = .Schichtaufbau(2, Zaehler).Material
                    Schichtentabelle_Schichtbereich_2.TextMatrix(CInt(Zaehler - 1), 2) = FormatNumber(.Schichtaufbau(2, Zaehler).Dichte, 0)
                    Schichtentabelle_Schichtbereich_2.TextMatrix(CInt(Zaehler - 1), 3) = FormatNumber(.Schichtaufbau(2, Zaehler).Lambda, 4)
                    Schichtentabelle_Schichtbereich_2.TextMatrix(CInt(Zaehler - 1), 4) = FormatNumber(.Schichtaufbau(2, Zaehler).CWirk, 1)
                    Schichtentabelle_Schichtbereich_2.TextMatrix(CInt(Zaehler - 1), 5) = FormatNumber(.Schichtaufbau(2, Zaehler).Dicke, 5)
                    Schichtentabelle_Schichtbereich_2.TextMatrix(CInt(Zaehler - 1), 6) = FormatNumber(.Schichtaufbau(2, Zaehler).MueMin, 0)
                    Schichtentabelle_Schichtbereich_2.TextMatrix(CInt(Zaehler - 1), 7) = FormatNumber(.Schichtaufbau(2, Zaehler).MueMax, 0)
                    Zaehler += 1
                Loop Until Zaehler = 16

                '*****************************************************

                Grundtabelle_Schichtbereich_3.TextMatrix(0, 1) = MySprache(My.Settings.Beschriftung_Material)
                Grundtabelle_Schichtbereich_3.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Tabelle_Dichte)
                Grundtabelle_Schichtbereich_3.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Lambda)
                Grundtabelle_Schichtbereich_3.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Tabelle_C)
                Grundtabelle_Schichtbereich_3.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Dicke)
                Grundtabelle_Schichtbereich_3.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_Tabelle_MueMin)
                Grundtabelle_Schichtbereich_3.TextMatrix(0, 7) = MySprache(My.Settings.Beschriftung_Tabelle_MueMax)

                Grundtabelle_Schichtbereich_3.TextMatrix(1, 0) = MySprache(My.Settings.Beschriftung_Tabelle_RSI)
                Grundtabelle_Schichtbereich_3.TextMatrix(8, 0) = MySprache(My.Settings.Beschriftung_Tabelle_RSE)
                Grundtabelle_Schichtbereich_3.TextMatrix(1, 1) = MySprache(My.Settings.Beschriftung_Innenseite)
                Grundtabelle_Schichtbereich_3.TextMatrix(8, 1) = MySprache(My.Settings.Beschriftung_Aussenseite)
                Grundtabelle_Schichtbereich_3.TextMatrix(1, 3) = FormatNumber(.RSIWert, 2)
                Grundtabelle_Schichtbereich_3.TextMatrix(8, 3) = FormatNumber(.RSEWert, 2)

                ' The third area follows the same pattern, with layers from Schichtaufbau(3, n).
                Zaehler = 1
                Do
                    Schichtentabelle_Schichtbereich_3.TextMatrix(CInt(Zaehler - 1), 0) = MySprache(My.Settings.Beschriftung_Tabelle_Schicht) & " " & Zaehler
                    Schichtentabelle_Schichtbereich_3.TextMatrix(CInt(Zaehler - 1), 1) = .Schichtaufbau(3, Zaehler).Material
                    Schichtentabelle_Schichtbereich_3.TextMatrix(CInt(Zaehler - 1), 2) = FormatNumber(.Schichtaufbau(3, Zaehler).Dichte, 0)
                    Schichtentabelle_Schichtbereich_3.TextMatrix(CInt(Zaehler - 1), 3) = FormatNumber(.Schichtaufbau(3, Zaehler).Lambda, 4)
                    Schichtentabelle_Schichtbereich_3.TextMatrix(CInt(Zaehler - 1), 4) = FormatNumber(.Schichtaufbau(3, Zaehler).CWirk, 1)
                    Schichtentabelle_Schichtbereich_3.TextMatrix(CInt(Zaehler - 1), 5) = FormatNumber(.Schichtaufbau(3, Zaehler).Dicke, 5)
                    Schichtentabelle_Schichtbereich_3.TextMatrix(CInt(Zaehler - 1), 6) = FormatNumber(.Schichtaufbau(3, Zaehler).MueMin, 0)
                    Schichtentabelle_Schichtbereich_3.TextMatrix(CInt(Zaehler - 1), 7) = FormatNumber(.Schichtaufbau(3, Zaehler).MueMax, 0)
                    Zaehler += 1
                Loop Until Zaehler = 16


                '*****************************************************

                Grundtabelle_Schichtbereich_4.TextMatrix(0, 1) = MySprache(My.Settings.Beschriftung_Material)
                Grundtabelle_Schichtbereich_4.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Tabelle_Dichte)
                Grundtabelle_Schichtbereich_4.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Lambda)
                Grundtabelle_Schichtbereich_4.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Tabelle_C)
                Grundtabelle_Schichtbereich_4.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Dicke)
                Grundtabelle_Schichtbereich_4.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_Tabelle_MueMin)
                Grundtabelle_Schichtbereich_4.TextMatrix(0, 7) = MySprache(My.Settings.Beschriftung_Tabelle_MueMax)

                Grundtabelle_Schichtbereich_4.TextMatrix(1, 0) = MySprache(My.Settings.Beschriftung_Tabelle_RSI)
                Grundtabelle_Schichtbereich_4.TextMatrix(8, 0) = MySprache(My.Settings.Beschriftung_Tabelle_RSE)
                Grundtabelle_Schichtbereich_4.TextMatrix(1, 1) = MySprache(My.Settings.Beschriftung_Innenseite)
                Grundtabelle_Schichtbereich_4.TextMatrix(8, 1) = MySprache(My.Settings.Beschriftung_Aussenseite)
                Grundtabelle_Schichtbereich_4.TextMatrix(1, 3) = FormatNumber(.RSIWert, 2)
                Grundtabelle_Schichtbereich_4.TextMatrix(8, 3) = FormatNumber(.RSEWert, 2)

                ' The fourth area follows the same pattern, with layers from Schichtaufbau(4, n).
                Zaehler = 1
                Do
                    Schichtentabelle_Schichtbereich_4.TextMatrix(CInt(Zaehler - 1), 0) = MySprache(My.Settings.Beschriftung_Tabelle_Schicht) & " " & Zaehler
                    Schichtentabelle_Schichtbereich_4.TextMatrix(CInt(Zaehler - 1), 1) = .Schichtaufbau(4, Zaehler).Material
                    Schichtentabelle_Schichtbereich_4.TextMatrix(CInt(Zaehler - 1), 2) = FormatNumber(.Schichtaufbau(4, Zaehler).Dichte, 0)
                    Schichtentabelle_Schichtbereich_4.TextMatrix(CInt(Zaehler - 1), 3) = FormatNumber(.Schichtaufbau(4, Zaehler).Lambda, 4)
                    Schichtentabelle_Schichtbereich_4.TextMatrix(CInt(Zaehler - 1), 4) = FormatNumber(.Schichtaufbau(4, Zaehler).CWirk, 1)
                    Schichtentabelle_Schichtbereich_4.TextMatrix(CInt(Zaehler - 1), 5) = FormatNumber(.Schichtaufbau(4, Zaehler).Dicke, 5)
                    Schichtentabelle_Schichtbereich_4.TextMatrix(CInt(Zaehler - 1), 6) = FormatNumber(.Schichtaufbau(4, Zaehler).MueMin, 0)
                    Schichtentabelle_Schichtbereich_4.TextMatrix(CInt(Zaehler - 1), 7) = FormatNumber(.Schichtaufbau(4, Zaehler).MueMax, 0)
                    Zaehler += 1
                Loop Until Zaehler = 16

                ' The assignment grid gets captions only for columns 1 to 3. Column 0 of each data
                ' row later holds Gruppe and Nummer joined by a space.
                GridZuweisung.TextMatrix(0, 1) = MySprache(My.Settings.Beschriftung_Bezeichnung)
                GridZuweisung.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Flaeche)
                GridZuweisung.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Himmelsrichtung)

                ' Counts the rows in use, starting at 1 for the header row.
                Dim VB_Anzahl_Zeilen_Zugewiesen As Single = 1

                ' Entries with an empty Gruppe are skipped and the rest are packed upward. With
                ' entries 1 and 3 filled, Rows goes to 2 and then 3, and the entries land in rows
                ' 1 and 2. If no entry is filled, only the header row remains.
                GridZuweisung.Rows = CInt(VB_Anzahl_Zeilen_Zugewiesen)
                ' If VB_Anzahl_Zuweisungen is below 1, the loop body never runs and the grid keeps
                ' only the header.
                For Zaehler = 1 To VB_Anzahl_Zuweisungen

                    If .Zuweisung(CInt(Zaehler)).Gruppe <> "" Then

                        VB_Anzahl_Zeilen_Zugewiesen += 1
                        ' Rows grows before the writes, so the row addressed as count minus 1
                        ' exists and is always the row just added.
                        GridZuweisung.Rows = CInt(VB_Anzahl_Zeilen_Zugewiesen)

                        GridZuweisung.TextMatrix(CInt(VB_Anzahl_Zeilen_Zugewiesen - 1), 0) = .Zuweisung(CInt(Zaehler)).Gruppe & " " & .Zuweisung(CInt(Zaehler)).Nummer
                        GridZuweisung.TextMatrix(CInt(VB_Anzahl_Zeilen_Zugewiesen - 1), 1) = .Zuweisung(CInt(Zaehler)).Bezeichnung
                        ' Flaeche shows two decimals, while Bezeichnung and Himmelsrichtung are
                        ' copied as stored.
                        GridZuweisung.TextMatrix(CInt(VB_Anzahl_Zeilen_Zugewiesen - 1), 2) = FormatNumber(.Zuweisung(CInt(Zaehler)).Flaeche, 2)
                        GridZuweisung.TextMatrix(CInt(VB_Anzahl_Zeilen_Zugewiesen - 1), 3) = .Zuweisung(CInt(Zaehler)).Himmelsrichtung

                    End If

                Next

            End With

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lets the base class raise the Closing event first, then calls formschliessen with this
    ''' form's Name. That call runs after any Closing handler and does not read e.Cancel.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)

        MyBase.OnClosing(e)

        formschliessen(Me.Name)

    End Sub

    ''' <summary>
    ''' Key filter shared by seven numeric text boxes. Digits and backspace pass, one decimal
    ''' separator is allowed and entered as a comma, and every other character, including the minus
    ''' sign and letters, is dropped. The sender is used late-bound through With.
    ''' </summary>
    Private Sub Textfelder_pruefen(sender As Object, e As KeyPressEventArgs) Handles TextBox_Schichtauswahl_Dicke.KeyPress, TextBox_Luftschichtauswahl_Dicke.KeyPress, TextBox_Schichtauswahl_Dichte.KeyPress, TextBox_Schichtauswahl_Lambda.KeyPress, TextBox_Schichtauswahl_C.KeyPress, TextBox_Schichtauswahl_MueMax.KeyPress, TextBox_Schichtauswahl_MueMin.KeyPress

        With sender

            Select Case Asc(e.KeyChar)

                ' 44 is the comma and 46 is the period, so both keys act as the decimal separator.
                Case 44, 46

                    ' Only a comma counts as an existing separator. When the box already has text
                    ' but no comma, the key goes in as a comma.
                    If InStr(.Text, ",") < 1 Then

                        ' When the box is empty or all its text is selected, the text becomes 0,
                        ' and the key itself is suppressed. For example, with 12 fully selected,
                        ' pressing a period clears the box and leaves 0, in it.
                        If .textLength = 0 Or .Selectionlength = .TextLength Then
                            If .Selectionlength > 0 Then .Text = ""
                            .Appendtext("0,")
                            e.Handled = True
                        Else
                            ' Otherwise the key is turned into a comma, which the text box then
                            ' inserts at the caret. For example, 12 with the caret at the end
                            ' becomes 12, and the caret stays there.
                            e.KeyChar = ","c
                        End If

                    Else

                        ' A second separator is dropped, even when the selection covers the
                        ' existing comma.
                        e.Handled = True

                    End If

                ' Digits and backspace (8) pass unchanged, because e.Handled stays False when this
                ' case has no statement.
                Case 48 To 57, 8

                Case Else

                    e.Handled = True

            End Select

        End With

    End Sub

    ''' <summary>
    ''' ValueChanged and LostFocus of three percentage controls all land here, so one edit can call
    ''' Alles_Aktualisieren twice. Text that IsNumeric rejects ends the handler with no update.
    ''' </summary>
    Private Sub TextBox_Prozent_2_LostFocus(sender As Object, e As EventArgs) Handles TextBox_Prozent_2.ValueChanged, TextBox_Prozent_2.LostFocus, TextBox_Prozent_3.ValueChanged, TextBox_Prozent_3.LostFocus, TextBox_Prozent_4.ValueChanged, TextBox_Prozent_4.LostFocus

        If Not IsNumeric(sender.Text) Then Exit Sub

        ' Until VB_Bauteil_geladen is True, changes to these controls update nothing.
        If VB_Bauteil_geladen = True Then
            Alles_Aktualisieren()
        End If

    End Sub

    ''' <summary>
    ''' Only a mouse click on the tab strip leads here. A tab with index 0 to 3 calls
    ''' Alles_Aktualisieren, and any other index does nothing.
    ''' </summary>
    Private Sub TabSchichtbereiche_MouseClick(sender As Object, e As MouseEventArgs) Handles TabSchichtbereiche.MouseClick

        Select Case TabSchichtbereiche.SelectedTab.Index

            Case 0, 1, 2, 3
                Alles_Aktualisieren()
        End Select

    End Sub

    ''' <summary>
    ''' Hides the layer edit box without writing anything back, so values entered in it are not
    ''' applied by this handler.
    ''' </summary>
    Private Sub Button_Schicht_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Schicht_Abbrechen.Click
        Box_Schicht_editieren.Visible = False
    End Sub
End Class
