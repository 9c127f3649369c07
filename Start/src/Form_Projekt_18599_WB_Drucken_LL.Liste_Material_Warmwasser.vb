' Fills the print-data objects held in Druck_18599_WB(0) from the calculation arrays of the
' project. One routine adds the layer rows of one component build-up, with their thermal
' resistances, to one of four material lists of the most recently added build-up entry. The other
' rebuilds the hot-water list from the first hot-water zone input and passes on to the routines
' for that zone's inputs and results. Both catch any exception, show its message and stack trace,
' and return, so lists already filled up to the failing step stay as they are.
Imports combit.ListLabel27
Imports DLL_Structure.Class_Structure
Imports Steuerelement_Grafik_EPass
Imports System.Windows.Forms
Imports DevComponents.DotNetBar.Controls


Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bauteil selects the entry in VB_Bauteilaufbauten, and Bereich selects both the layer set in
    ''' Schichtaufbau and the target list Materialliste1 to Materialliste4. A Bereich outside 1 to 4
    ''' adds nothing. The four cases differ only in the target list.
    ''' </summary>
    Private Sub Liste_Bauteilaufbauten_Material_anmelden(ByVal Bauteil As Integer, ByVal Bereich As Integer)
        Dim i As Integer
        Dim j As Integer = 0
        Dim Summe As Single = 0
        Try
            ' The rows go to the last item, at Anzahl - 1, so the caller must add the build-up
            ' entry before calling this routine. On an empty list, Item(-1) throws and the catch
            ' block shows the error.
            Dim Anzahl As Integer = Druck_18599_WB(0).BauteilListBauteilaufbauten.Count

            With VB_Bauteilaufbauten(Bauteil)
                Select Case Bereich
                    ' Each case writes the rows in a fixed order: inner surface resistance, the
                    ' numbered layers, outer surface resistance, and last the total of all of
                    ' them.
                    Case 1
                        'Standardaufbauten
                        Summe = 0
                        ' The surface row leaves the number and the material columns empty and
                        ' fills only the last column, the resistance with three decimals.
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste1.Add(New Class_Druck_Materialliste("", "Innenseite", "", "", "", "", "", FormatNumber(.RSIWert, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                        Summe = Summe + .RSIWert
                        j = 0
                        ' Layer slots 1 to 15 are scanned in order. Slots with an empty Material
                        ' are skipped, and j numbers only the filled ones, so the printed numbers
                        ' stay gapless when a slot in between is empty.
                        For i = 1 To 15
                            With .Schichtaufbau(Bereich, i)
                                If .Material <> "" Then
                                    j = j + 1
                                    ' Columns are number, material, Lambda with 4 decimals, Dicke
                                    ' with 5, Dichte with 0, CWirk and MueMin as plain strings,
                                    ' and the layer resistance Dicke / Lambda with 3 decimals.
                                    Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste1.Add(New Class_Druck_Materialliste(CStr(j), .Material, FormatNumber(.Lambda, 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(.Dicke, 5, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(.Dichte, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), CStr(.CWirk), CStr(.MueMin), FormatNumber(.Dicke / .Lambda, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                                    ' Summe adds the same Dicke / Lambda as the printed column.
                                    ' Example: RSI 0.13, one layer 0.2 / 0.04 = 5.0, RSE 0.04
                                    ' gives a total of 5.170.
                                    Summe = Summe + (.Dicke / .Lambda)
                                End If
                            End With
                        Next
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste1.Add(New Class_Druck_Materialliste("", "Außenseite", "", "", "", "", "", FormatNumber(.RSEWert, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                        Summe = Summe + .RSEWert
                        ' The total row prints Summe, which was reset at the start of the case, so
                        ' it covers only this Bereich.
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste1.Add(New Class_Druck_Materialliste("", "Gesamt", "", "", "", "", "", FormatNumber(Summe, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                    ' Same steps as case 1, writing to Materialliste2.
                    Case 2
                        'Standardaufbauten
                        Summe = 0
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste2.Add(New Class_Druck_Materialliste("", "Innenseite", "", "", "", "", "", FormatNumber(.RSIWert, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                        Summe = Summe + .RSIWert
                        j = 0
                        For i = 1 To 15
                            With .Schichtaufbau(Bereich, i)
                                If .Material <> "" Then
                                    j = j + 1
                                    Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste2.Add(New Class_Druck_Materialliste(CStr(j), .Material, FormatNumber(.Lambda, 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(.Dicke, 5, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(.Dichte, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), CStr(.CWirk), CStr(.MueMin), FormatNumber(.Dicke / .Lambda, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                                    Summe = Summe + (.Dicke / .Lambda)
                                End If
                            End With
                        Next
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste2.Add(New Class_Druck_Materialliste("", "Außenseite", "", "", "", "", "", FormatNumber(.RSEWert, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                        Summe = Summe + .RSEWert
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste2.Add(New Class_Druck_Materialliste("", "Gesamt", "", "", "", "", "", FormatNumber(Summe, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                    ' Same steps as case 1, writing to Materialliste3.
                    Case 3
                        'Standardaufbauten
                        Summe = 0
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste3.Add(New Class_Druck_Materialliste("", "Innenseite", "", "", "", "", "", FormatNumber(.RSIWert, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                        Summe = Summe + .RSIWert
                        j = 0
                        For i = 1 To 15
                            With .Schichtaufbau(Bereich, i)
                                If .Material <> "" Then
                                    j = j + 1
                                    Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste3.Add(New Class_Druck_Materialliste(CStr(j), .Material, FormatNumber(.Lambda, 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(.Dicke, 5, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(.Dichte, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), CStr(.CWirk), CStr(.MueMin), FormatNumber(.Dicke / .Lambda, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                                    Summe = Summe + (.Dicke / .Lambda)
                                End If
                            End With
                        Next
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste3.Add(New Class_Druck_Materialliste("", "Außenseite", "", "", "", "", "", FormatNumber(.RSEWert, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                        Summe = Summe + .RSEWert
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste3.Add(New Class_Druck_Materialliste("", "Gesamt", "", "", "", "", "", FormatNumber(Summe, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                    ' Same steps as case 1, writing to Materialliste4.
                    Case 4
                        'Standardaufbauten
                        Summe = 0
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste4.Add(New Class_Druck_Materialliste("", "Innenseite", "", "", "", "", "", FormatNumber(.RSIWert, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                        Summe = Summe + .RSIWert
                        j = 0
                        For i = 1 To 15
                            With .Schichtaufbau(Bereich, i)
                                If .Material <> "" Then
                                    j = j + 1
                                    Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste4.Add(New Class_Druck_Materialliste(CStr(j), .Material, FormatNumber(.Lambda, 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(.Dicke, 5, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(.Dichte, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), CStr(.CWirk), CStr(.MueMin), FormatNumber(.Dicke / .Lambda, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                                    Summe = Summe + (.Dicke / .Lambda)
                                End If
                            End With
                        Next
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste4.Add(New Class_Druck_Materialliste("", "Außenseite", "", "", "", "", "", FormatNumber(.RSEWert, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                        Summe = Summe + .RSEWert
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Item(Anzahl - 1).Materialliste4.Add(New Class_Druck_Materialliste("", "Gesamt", "", "", "", "", "", FormatNumber(Summe, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)))
                End Select
            End With
        Catch ex As Exception
            ' The error is only shown, not rethrown. Rows added before the failure stay in the
            ' list, so a total row may be missing.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds WarmwasserList. At most one entry is added, taken from zone input (1, 0), and only
    ''' when the count Warmwasser_Nr(0) is positive.
    ''' </summary>
    Private Sub Liste_Warmwasser_anmelden()
        Try
            ' Both arrays hold 101 elements, but only Bez_Warmwasser(0) and F_Warmwasser(1) are
            ' used below.
            Dim Bez_Warmwasser(100) As String
            Dim F_Warmwasser(100) As Single
            ' Clearing first keeps repeated calls from adding duplicate rows, and it leaves the
            ' list empty when no hot-water system is entered.
            Druck_18599_WB(0).WarmwasserList.Clear()

            ' With Warmwasser_Nr(0) at zero or below, nothing but the clearing happens, and the
            ' input and result routines are not called.
            If VB_Wohnbau_18599.Warmwasser_Nr(0) > 0 Then
                With VB_Zonen_Eingaben_Warmwasser(1, 0)
                    Bez_Warmwasser(0) = .Bezeichnung

                    ' The name is read from index 0 and the area stored at index 1. Each is passed
                    ' straight into the new list entry.
                    F_Warmwasser(1) = .Flaeche
                    Druck_18599_WB(0).WarmwasserList.Add(New Class_Druck_Warmwasser(Bez_Warmwasser(0), F_Warmwasser(1)))

                    ' After the list entry is added, the input rows and then the result rows for
                    ' the same zone indices (1, 0) are registered.
                    Liste_Warmwasser_Eingaben_18599_WB_anmelden(1, 0)

                    Liste_Warmwasser_Ergebnisse_18599_WB_anmelden(1, 0)
                End With
            End If
        Catch ex As Exception
            ' As above, the error is only shown, so a failure in either called routine leaves
            ' WarmwasserList with the entry already added.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

End Class
