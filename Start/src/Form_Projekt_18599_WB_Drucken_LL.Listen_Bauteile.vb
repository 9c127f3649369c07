' Turns the component, room and build-up data held in the global VB_* arrays into record lists on
' Druck_18599_WB(0), which a combit List & Label report prints. Each Liste_*_anmelden method
' handles one array: it empties its target list, walks the array from index 1 up to its count,
' skips entries with an empty Bezeichnung, and packs each remaining entry's texts and numbers into
' a new Class_Druck_* record. Liste_Bauteilaufbauten_anmelden also renders four diagrams per
' build-up into numbered JPEG files, loads them back through Scale_Bitmap, and sets a report
' variable saying whether any build-up was listed. Every method catches its own exceptions and
' shows them in a message box, so one failing list does not stop the caller.
Imports System.Drawing.Printing
Imports combit.Reporting

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits Form


    ''' <summary>
    ''' Fills BauteilListWand with one record per named Wand entry, with 14 texts and 7 numbers,
    ''' passed to the Class_Druck_Bauteile_Wand constructor by position.
    ''' </summary>
    Private Sub Liste_Wand_anmelden()
        Try
            ' The Text and Wert buffers are reused for every entry, so each slot the constructor
            ' reads has to be rewritten on each pass, or it carries the previous entry's value.
            ' Only the first 14 text and 7 value slots are read here.
            Dim Text(100) As String
            Dim Wert(100) As Single
            ' Clearing first means calling the method again rebuilds the list instead of appending
            ' duplicates.
            Druck_18599_WB(0).BauteilListWand.Clear()

            ' The arrays are treated as 1-based, so slot 0 is never read. A count of 0 or less
            ' skips the loop and leaves the list empty.
            For i As Integer = 1 To VB_Anzahl_BT_Wand

                With VB_BT_Wand(i)

                    ' Entries without a Bezeichnung count as unused slots and produce no report
                    ' row. The With block is used only for this check; the lines below index the
                    ' same element directly.
                    If .Bezeichnung <> "" Then

                        ' The suffix is always joined with a space, so an empty Bezeichnungszusatz
                        ' leaves a trailing space, e.g. "AW1" plus "" gives "AW1 ".
                        Text(0) = VB_BT_Wand(i).Bezeichnung + " " + VB_BT_Wand(i).Bezeichnungszusatz
                        Text(1) = VB_BT_Wand(i).Flaeche_Formel
                        ' A build-up index of 0 prints the localized "not present" label, and a
                        ' positive index prints that build-up's name. Any other value matches
                        ' neither case, so Text(2) keeps what the previous entry put there.
                        Select Case VB_BT_Wand(i).Bauteilaufbauten
                            Case Is = 0
                                Text(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                Text(2) = VB_Bauteilaufbauten(VB_BT_Wand(i).Bauteilaufbauten).Bezeichnung
                        End Select
                        Text(3) = VB_BT_Wand(i).Nutzungsart_Lang
                        Text(4) = VB_BT_Wand(i).Himmelsrichtung_Lang
                        Text(5) = VB_BT_Wand(i).Opak_Lang
                        Text(6) = Bauteilverfahren_Text(VB_BT_Wand(i).Bauteilverfahren)
                        Text(7) = VB_BT_Wand(i).Bauteilverfahren_UWert_Ist
                        Text(8) = VB_BT_Wand(i).Bauteilverfahren_UWert_Soll
                        Text(9) = VB_BT_Wand(i).Bauteilverfahren_Bewertung
                        Text(10) = VB_BT_Wand(i).Mindestwaermeschutz_RWert_Ist
                        Text(11) = VB_BT_Wand(i).Mindestwaermeschutz_RWert_Soll
                        Text(12) = VB_BT_Wand(i).Mindestwaermeschutz_Bewertung
                        Text(13) = VB_BT_Wand(i).Zone_Bauteillage_Lang

                        ' The number stored is the array index, not a running count. If entries 1
                        ' and 3 are named and 2 is blank, the rows are numbered 1 and 3, which
                        ' keeps them traceable to the input data.
                        Wert(0) = i
                        Wert(1) = VB_BT_Wand(i).Flaeche
                        Wert(2) = VB_BT_Wand(i).Abzugsflaeche
                        Wert(3) = VB_BT_Wand(i).UWert
                        Wert(4) = VB_BT_Wand(i).UWert_Referenz
                        Wert(5) = VB_BT_Wand(i).FX
                        Wert(6) = VB_BT_Wand(i).Neigung

                        ' The argument order has to match the constructor's parameter order
                        ' exactly. Moving one Text or Wert slot shifts every value after it into
                        ' the wrong report field.
                        Druck_18599_WB(0).BauteilListWand.Add(New Class_Druck_Bauteile_Wand(Text(0), Text(1), Text(2), Text(3), Text(4), Text(5), Text(6), Text(7), Text(8), Text(9), Text(10), Text(11), Text(12), Text(13), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4), Wert(5), Wert(6)))

                    End If

                End With

            Next
        Catch ex As Exception
            ' An exception ends the loop early: records added before it stay in the list, the rest
            ' are missing, and the user sees the message and the stack trace.
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the Wand list, but there is no orientation, opacity, deduction area or
    ''' inclination. Instead, text slots 12 and 13 and value slots 5 and 6 carry the
    ''' Bodenplattenmass area and perimeter.
    ''' </summary>
    Private Sub Liste_Sohle_anmelden()
        Try
            Dim Text(100) As String
            Dim Wert(100) As Single
            Druck_18599_WB(0).BauteilListSohle.Clear()

            For i As Integer = 1 To VB_Anzahl_BT_Sohle

                With VB_BT_Sohle(i)

                    If .Bezeichnung <> "" Then

                        Text(0) = VB_BT_Sohle(i).Bezeichnung + " " + VB_BT_Sohle(i).Bezeichnungszusatz
                        Text(1) = VB_BT_Sohle(i).Flaeche_Formel
                        Select Case VB_BT_Sohle(i).Bauteilaufbauten
                            Case Is = 0
                                Text(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                Text(2) = VB_Bauteilaufbauten(VB_BT_Sohle(i).Bauteilaufbauten).Bezeichnung
                        End Select
                        Text(3) = VB_BT_Sohle(i).Nutzungsart_Lang
                        Text(4) = Bauteilverfahren_Text(VB_BT_Sohle(i).Bauteilverfahren)
                        Text(5) = VB_BT_Sohle(i).Bauteilverfahren_UWert_Ist
                        Text(6) = VB_BT_Sohle(i).Bauteilverfahren_UWert_Soll
                        Text(7) = VB_BT_Sohle(i).Bauteilverfahren_Bewertung
                        Text(8) = VB_BT_Sohle(i).Mindestwaermeschutz_RWert_Ist
                        Text(9) = VB_BT_Sohle(i).Mindestwaermeschutz_RWert_Soll
                        Text(10) = VB_BT_Sohle(i).Mindestwaermeschutz_Bewertung
                        Text(11) = VB_BT_Sohle(i).Zone_Bauteillage_Lang
                        ' The formula strings go in as text next to their computed results in
                        ' Wert(5) and Wert(6), so the report can show both how a value was entered
                        ' and its numeric result.
                        Text(12) = VB_BT_Sohle(i).Bodenplattenmass_Flaeche_Formel
                        Text(13) = VB_BT_Sohle(i).Bodenplattenmass_Umfang_Formel

                        Wert(0) = i
                        Wert(1) = VB_BT_Sohle(i).Flaeche
                        Wert(2) = VB_BT_Sohle(i).UWert
                        Wert(3) = VB_BT_Sohle(i).UWert_Referenz
                        Wert(4) = VB_BT_Sohle(i).FX
                        Wert(5) = VB_BT_Sohle(i).Bodenplattenmass_Flaeche
                        Wert(6) = VB_BT_Sohle(i).Bodenplattenmass_Umfang

                        ' The Sohle constructor takes the same 14 texts and 7 values as the Wand
                        ' one, but the slots mean different things, so the two records cannot be
                        ' swapped.
                        Druck_18599_WB(0).BauteilListSohle.Add(New Class_Druck_Bauteile_Sohle(Text(0), Text(1), Text(2), Text(3), Text(4), Text(5), Text(6), Text(7), Text(8), Text(9), Text(10), Text(11), Text(12), Text(13), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4), Wert(5), Wert(6)))

                    End If

                End With

            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' The Decke list keeps Opak_Lang but has no orientation, deduction area or inclination, giving
    ''' 13 texts and 5 values.
    ''' </summary>
    Private Sub Liste_Decke_anmelden()
        Try
            Dim Text(100) As String
            Dim Wert(100) As Single
            Druck_18599_WB(0).BauteilListDecke.Clear()

            For i As Integer = 1 To VB_Anzahl_BT_Decke

                With VB_BT_Decke(i)

                    If .Bezeichnung <> "" Then

                        Text(0) = VB_BT_Decke(i).Bezeichnung + " " + VB_BT_Decke(i).Bezeichnungszusatz
                        Text(1) = VB_BT_Decke(i).Flaeche_Formel
                        Select Case VB_BT_Decke(i).Bauteilaufbauten
                            Case Is = 0
                                Text(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                Text(2) = VB_Bauteilaufbauten(VB_BT_Decke(i).Bauteilaufbauten).Bezeichnung
                        End Select
                        Text(3) = VB_BT_Decke(i).Nutzungsart_Lang
                        Text(4) = VB_BT_Decke(i).Opak_Lang
                        Text(5) = Bauteilverfahren_Text(VB_BT_Decke(i).Bauteilverfahren)
                        Text(6) = VB_BT_Decke(i).Bauteilverfahren_UWert_Ist
                        Text(7) = VB_BT_Decke(i).Bauteilverfahren_UWert_Soll
                        Text(8) = VB_BT_Decke(i).Bauteilverfahren_Bewertung
                        Text(9) = VB_BT_Decke(i).Mindestwaermeschutz_RWert_Ist
                        Text(10) = VB_BT_Decke(i).Mindestwaermeschutz_RWert_Soll
                        Text(11) = VB_BT_Decke(i).Mindestwaermeschutz_Bewertung
                        Text(12) = VB_BT_Decke(i).Zone_Bauteillage_Lang

                        Wert(0) = i
                        Wert(1) = VB_BT_Decke(i).Flaeche
                        Wert(2) = VB_BT_Decke(i).UWert
                        Wert(3) = VB_BT_Decke(i).UWert_Referenz
                        Wert(4) = VB_BT_Decke(i).FX

                        ' Only slots 0 to 12 and 0 to 4 are passed. Higher slots in the buffers
                        ' are ignored even if they hold old data.
                        Druck_18599_WB(0).BauteilListDecke.Add(New Class_Druck_Bauteile_Decke(Text(0), Text(1), Text(2), Text(3), Text(4), Text(5), Text(6), Text(7), Text(8), Text(9), Text(10), Text(11), Text(12), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4)))

                    End If

                End With

            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' The Dach list mirrors the Wand field set, but the label is Bezeichnung alone, without the
    ''' suffix.
    ''' </summary>
    Private Sub Liste_Dach_anmelden()
        Try
            Dim Text(100) As String
            Dim Wert(100) As Single
            Druck_18599_WB(0).BauteilListDach.Clear()

            For i As Integer = 1 To VB_Anzahl_BT_Dach
                With VB_BT_Dach(i)

                    If .Bezeichnung <> "" Then

                        Text(0) = VB_BT_Dach(i).Bezeichnung
                        Text(1) = VB_BT_Dach(i).Flaeche_Formel
                        Select Case VB_BT_Dach(i).Bauteilaufbauten
                            Case Is = 0
                                Text(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                Text(2) = VB_Bauteilaufbauten(VB_BT_Dach(i).Bauteilaufbauten).Bezeichnung
                        End Select
                        Text(3) = VB_BT_Dach(i).Nutzungsart_Lang
                        Text(4) = VB_BT_Dach(i).Himmelsrichtung_Lang
                        Text(5) = VB_BT_Dach(i).Opak_Lang
                        Text(6) = Bauteilverfahren_Text(VB_BT_Dach(i).Bauteilverfahren)
                        Text(7) = VB_BT_Dach(i).Bauteilverfahren_UWert_Ist
                        Text(8) = VB_BT_Dach(i).Bauteilverfahren_UWert_Soll
                        Text(9) = VB_BT_Dach(i).Bauteilverfahren_Bewertung
                        Text(10) = VB_BT_Dach(i).Mindestwaermeschutz_RWert_Ist
                        Text(11) = VB_BT_Dach(i).Mindestwaermeschutz_RWert_Soll
                        Text(12) = VB_BT_Dach(i).Mindestwaermeschutz_Bewertung
                        Text(13) = VB_BT_Dach(i).Zone_Bauteillage_Lang

                        Wert(0) = i
                        Wert(1) = VB_BT_Dach(i).Flaeche
                        Wert(2) = VB_BT_Dach(i).Abzugsflaeche
                        Wert(3) = VB_BT_Dach(i).UWert
                        Wert(4) = VB_BT_Dach(i).UWert_Referenz
                        Wert(5) = VB_BT_Dach(i).FX
                        Wert(6) = VB_BT_Dach(i).Neigung

                        ' The slot layout is the same as for Wand, so Wert(2) is the deduction
                        ' area and Wert(6) the inclination.
                        Druck_18599_WB(0).BauteilListDach.Add(New Class_Druck_Bauteile_Dach(Text(0), Text(1), Text(2), Text(3), Text(4), Text(5), Text(6), Text(7), Text(8), Text(9), Text(10), Text(11), Text(12), Text(13), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4), Wert(5), Wert(6)))

                    End If

                End With

            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace)

        End Try


    End Sub

    ''' <summary>
    ''' The Keller list uses the same layout as Sohle, including the Bodenplattenmass formulas and
    ''' values, and likewise labels by Bezeichnung alone.
    ''' </summary>
    Private Sub Liste_Keller_anmelden()
        Try
            Dim Text(100) As String
            Dim Wert(100) As Single
            Druck_18599_WB(0).BauteilListKeller.Clear()

            For i As Integer = 1 To VB_Anzahl_BT_Keller

                With VB_BT_Keller(i)

                    If .Bezeichnung <> "" Then

                        Text(0) = VB_BT_Keller(i).Bezeichnung
                        Text(1) = VB_BT_Keller(i).Flaeche_Formel
                        Select Case VB_BT_Keller(i).Bauteilaufbauten
                            Case Is = 0
                                Text(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                Text(2) = VB_Bauteilaufbauten(VB_BT_Keller(i).Bauteilaufbauten).Bezeichnung
                        End Select
                        Text(3) = VB_BT_Keller(i).Nutzungsart_Lang
                        Text(4) = Bauteilverfahren_Text(VB_BT_Keller(i).Bauteilverfahren)
                        Text(5) = VB_BT_Keller(i).Bauteilverfahren_UWert_Ist
                        Text(6) = VB_BT_Keller(i).Bauteilverfahren_UWert_Soll
                        Text(7) = VB_BT_Keller(i).Bauteilverfahren_Bewertung
                        Text(8) = VB_BT_Keller(i).Mindestwaermeschutz_RWert_Ist
                        Text(9) = VB_BT_Keller(i).Mindestwaermeschutz_RWert_Soll
                        Text(10) = VB_BT_Keller(i).Mindestwaermeschutz_Bewertung
                        Text(11) = VB_BT_Keller(i).Zone_Bauteillage_Lang
                        Text(12) = VB_BT_Keller(i).Bodenplattenmass_Flaeche_Formel
                        Text(13) = VB_BT_Keller(i).Bodenplattenmass_Umfang_Formel

                        Wert(0) = i
                        Wert(1) = VB_BT_Keller(i).Flaeche
                        Wert(2) = VB_BT_Keller(i).UWert
                        Wert(3) = VB_BT_Keller(i).UWert_Referenz
                        Wert(4) = VB_BT_Keller(i).FX
                        Wert(5) = VB_BT_Keller(i).Bodenplattenmass_Flaeche
                        Wert(6) = VB_BT_Keller(i).Bodenplattenmass_Umfang

                        Druck_18599_WB(0).BauteilListKeller.Add(New Class_Druck_Bauteile_Keller(Text(0), Text(1), Text(2), Text(3), Text(4), Text(5), Text(6), Text(7), Text(8), Text(9), Text(10), Text(11), Text(12), Text(13), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4), Wert(5), Wert(6)))

                    End If

                End With

            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' The Abseite list uses the Decke layout without Opak_Lang, giving 12 texts and 5 values, and
    ''' labels by Bezeichnung alone.
    ''' </summary>
    Private Sub Liste_Abseite_anmelden()
        Try
            Dim Text(100) As String
            Dim Wert(100) As Single
            Druck_18599_WB(0).BauteilListAbseite.Clear()

            For i As Integer = 1 To VB_Anzahl_BT_Abseite

                With VB_BT_Abseite(i)

                    If .Bezeichnung <> "" Then

                        Text(0) = VB_BT_Abseite(i).Bezeichnung
                        Text(1) = VB_BT_Abseite(i).Flaeche_Formel
                        Select Case VB_BT_Abseite(i).Bauteilaufbauten
                            Case Is = 0
                                Text(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                Text(2) = VB_Bauteilaufbauten(VB_BT_Abseite(i).Bauteilaufbauten).Bezeichnung
                        End Select
                        Text(3) = VB_BT_Abseite(i).Nutzungsart_Lang
                        Text(4) = Bauteilverfahren_Text(VB_BT_Abseite(i).Bauteilverfahren)
                        Text(5) = VB_BT_Abseite(i).Bauteilverfahren_UWert_Ist
                        Text(6) = VB_BT_Abseite(i).Bauteilverfahren_UWert_Soll
                        Text(7) = VB_BT_Abseite(i).Bauteilverfahren_Bewertung
                        Text(8) = VB_BT_Abseite(i).Mindestwaermeschutz_RWert_Ist
                        Text(9) = VB_BT_Abseite(i).Mindestwaermeschutz_RWert_Soll
                        Text(10) = VB_BT_Abseite(i).Mindestwaermeschutz_Bewertung
                        Text(11) = VB_BT_Abseite(i).Zone_Bauteillage_Lang

                        Wert(0) = i
                        Wert(1) = VB_BT_Abseite(i).Flaeche
                        Wert(2) = VB_BT_Abseite(i).UWert
                        Wert(3) = VB_BT_Abseite(i).UWert_Referenz
                        Wert(4) = VB_BT_Abseite(i).FX

                        ' Twelve texts and five values, in the order filled above.
                        Druck_18599_WB(0).BauteilListAbseite.Add(New Class_Druck_Bauteile_Abseite(Text(0), Text(1), Text(2), Text(3), Text(4), Text(5), Text(6), Text(7), Text(8), Text(9), Text(10), Text(11), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4)))

                    End If

                End With

            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Fenster entries have no build-up lookup or minimum-insulation fields. Their values use the
    ''' overall U and g values (UWert_Gesamt, GWert_Gesamt) next to the reference values.
    ''' </summary>
    Private Sub Liste_Fenster_anmelden()
        Try
            Dim Text(100) As String
            Dim Wert(100) As Single
            Druck_18599_WB(0).BauteilListFenster.Clear()


            For i As Integer = 1 To VB_Anzahl_BT_Fenster

                With VB_BT_Fenster(i)

                    If .Bezeichnung <> "" Then

                        ' Unlike Dachfenster, windows do append Bezeichnungszusatz, with the same
                        ' trailing-space effect when it is empty.
                        Text(0) = VB_BT_Fenster(i).Bezeichnung + " " + VB_BT_Fenster(i).Bezeichnungszusatz
                        Text(1) = VB_BT_Fenster(i).Nutzungsart_Lang
                        Text(2) = VB_BT_Fenster(i).Himmelsrichtung_Lang
                        Text(3) = Bauteilverfahren_Text(VB_BT_Fenster(i).Bauteilverfahren)
                        Text(4) = VB_BT_Fenster(i).Bauteilverfahren_UWert_Ist
                        Text(5) = VB_BT_Fenster(i).Bauteilverfahren_UWert_Soll
                        Text(6) = VB_BT_Fenster(i).Bauteilverfahren_Bewertung
                        Text(7) = VB_BT_Fenster(i).Zone_Bauteillage_Lang

                        Wert(0) = i
                        Wert(1) = VB_BT_Fenster(i).Flaeche
                        Wert(2) = VB_BT_Fenster(i).UWert_Gesamt
                        Wert(3) = VB_BT_Fenster(i).UWert_Referenz
                        Wert(4) = VB_BT_Fenster(i).GWert_Gesamt
                        Wert(5) = VB_BT_Fenster(i).GWert_Referenz
                        Wert(6) = VB_BT_Fenster(i).FX

                        ' Eight texts and seven values. Wert(2) and Wert(4) are the overall values
                        ' and Wert(3) and Wert(5) the matching references.
                        Druck_18599_WB(0).BauteilListFenster.Add(New Class_Druck_Bauteile_Fenster(Text(0), Text(1), Text(2), Text(3), Text(4), Text(5), Text(6), Text(7), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4), Wert(5), Wert(6)))

                    End If

                End With

            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' The Dachfenster list has the same layout as Fenster, but the label is Bezeichnung alone.
    ''' </summary>
    Private Sub Liste_Dachfenster_anmelden()
        Try
            Dim Text(100) As String
            Dim Wert(100) As Single
            Druck_18599_WB(0).BauteilListDachfenster.Clear()

            For i As Integer = 1 To VB_Anzahl_BT_Dachfenster

                With VB_BT_Dachfenster(i)

                    If .Bezeichnung <> "" Then

                        Text(0) = VB_BT_Dachfenster(i).Bezeichnung
                        Text(1) = VB_BT_Dachfenster(i).Nutzungsart_Lang
                        Text(2) = VB_BT_Dachfenster(i).Himmelsrichtung_Lang
                        Text(3) = Bauteilverfahren_Text(VB_BT_Dachfenster(i).Bauteilverfahren)
                        Text(4) = VB_BT_Dachfenster(i).Bauteilverfahren_UWert_Ist
                        Text(5) = VB_BT_Dachfenster(i).Bauteilverfahren_UWert_Soll
                        Text(6) = VB_BT_Dachfenster(i).Bauteilverfahren_Bewertung
                        Text(7) = VB_BT_Dachfenster(i).Zone_Bauteillage_Lang

                        Wert(0) = i
                        Wert(1) = VB_BT_Dachfenster(i).Flaeche
                        Wert(2) = VB_BT_Dachfenster(i).UWert_Gesamt
                        Wert(3) = VB_BT_Dachfenster(i).UWert_Referenz
                        Wert(4) = VB_BT_Dachfenster(i).GWert_Gesamt
                        Wert(5) = VB_BT_Dachfenster(i).GWert_Referenz
                        Wert(6) = VB_BT_Dachfenster(i).FX

                        Druck_18599_WB(0).BauteilListDachfenster.Add(New Class_Druck_Bauteile_Dachfenster(Text(0), Text(1), Text(2), Text(3), Text(4), Text(5), Text(6), Text(7), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4), Wert(5), Wert(6)))

                    End If

                End With

            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Room records carry five area and volume formulas, each paired with its computed value, plus
    ''' the zone number as text.
    ''' </summary>
    Private Sub Liste_Raum_anmelden()
        Try
            Dim Text(100) As String
            Dim Wert(100) As Single
            Druck_18599_WB(0).BauteilListRaum.Clear()

            For i As Integer = 1 To VB_Anzahl_BT_Raum

                With VB_BT_Raum(i)

                    If .Bezeichnung <> "" Then

                        Text(0) = VB_BT_Raum(i).Bezeichnung
                        Text(1) = VB_BT_Raum(i).Bruttoflaeche_Formel
                        Text(2) = VB_BT_Raum(i).Nettoflaeche_Formel
                        Text(3) = VB_BT_Raum(i).Lueftungsvolumen_Formel
                        Text(4) = VB_BT_Raum(i).Bruttovolumen_Formel
                        Text(5) = VB_BT_Raum(i).Nutzflaeche_Formel
                        ' FormatNumber with 0 decimals rounds the zone value for display, so 2
                        ' prints as "2" and 2.6 as "3".
                        Text(6) = FormatNumber(VB_BT_Raum(i).Zone1, 0).ToString
                        Wert(0) = i
                        Wert(1) = VB_BT_Raum(i).Bruttoflaeche
                        Wert(2) = VB_BT_Raum(i).Nettoflaeche
                        Wert(3) = VB_BT_Raum(i).Lueftungsvolumen
                        Wert(4) = VB_BT_Raum(i).Bruttovolumen
                        Wert(5) = VB_BT_Raum(i).Nutzflaeche
                        ' Seven texts and six values. Wert(0) is again the array index, not a row
                        ' counter.
                        Druck_18599_WB(0).BauteilListRaum.Add(New Class_Druck_Bauteile_Raum(Text(0), Text(1), Text(2), Text(3), Text(4), Text(5), Text(6), Wert(0), Wert(1), Wert(2), Wert(3), Wert(4), Wert(5)))
                    End If

                End With

            Next
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Registers every named build-up with its four diagrams, then lets
    ''' Liste_Bauteilaufbauten_Material_anmelden add its material lists. This list is not cleared
    ''' here, so records are added to whatever it already holds.
    ''' </summary>
    Private Sub Liste_Bauteilaufbauten_anmelden()
        Try
            ' k walks the build-up array, while i counts how many build-ups were actually
            ' registered. That count decides the report variable after the loop.
            Dim k As Integer = 0
            Dim i As Integer = 0

            ' A scale of 1 makes Scale_Bitmap produce a same-size copy of each loaded image.
            Dim Scale As Single = 1
            For k = 1 To VB_Anzahl_Bauteilaufbauten
                With VB_Bauteilaufbauten(k)

                    If VB_Bauteilaufbauten(k).Bezeichnung <> "" Then

                        Dim Grafik1 As Image
                        Dim Grafik2 As Image
                        Dim Grafik3 As Image
                        Dim Grafik4 As Image

                        ' Bildnummer is a shared counter and is raised before each diagram. The
                        ' generator and the loader then use the same number, so each diagram gets
                        ' its own file. Starting at 10, one build-up writes files 11 to 14.
                        VB_Version.Bildnummer += 1
                        'Bilderstellung Temperaturverlauf Raumseite
                        Bauteilaufbauten_Grafik_erzeugen(k, 1, VB_Version.Bildnummer)
                        ' The diagram is always generated, but the file is only loaded when the
                        ' matching Prozent value is above 0. Otherwise the built-in placeholder
                        ' image is used, so a zero or negative share never needs a file.
                        If VB_Bauteilaufbauten(k).Prozent(1) > 0 Then
                            ' The path is DatenPfadTemp plus "\temp\Temperatur_" plus the number
                            ' plus ".jpg". Diagrams 2 to 4 use the same name pattern and differ
                            ' only by number.
                            Grafik1 = Scale_Bitmap(Bild_laden(VB_Version.DatenPfadTemp + "\temp\Temperatur_" + CStr(VB_Version.Bildnummer) + ".jpg"), Scale)
                        Else
                            Grafik1 = My.Resources.kein_Bild_klein
                        End If
                        'Bilderstellung Schimmel
                        VB_Version.Bildnummer += 1
                        ' The second diagram uses its own file number, one above the first.
                        Bauteilaufbauten_Grafik_erzeugen(k, 2, VB_Version.Bildnummer)
                        If VB_Bauteilaufbauten(k).Prozent(2) > 0 Then
                            Grafik2 = Scale_Bitmap(Bild_laden(VB_Version.DatenPfadTemp + "\temp\Temperatur_" + CStr(VB_Version.Bildnummer) + ".jpg"), Scale)
                        Else
                            Grafik2 = My.Resources.kein_Bild_klein
                        End If
                        'Bilderstellung Temperaturverlauf Klimaseite
                        VB_Version.Bildnummer += 1
                        Bauteilaufbauten_Grafik_erzeugen(k, 3, VB_Version.Bildnummer)
                        If VB_Bauteilaufbauten(k).Prozent(3) > 0 Then
                            Grafik3 = Scale_Bitmap(Bild_laden(VB_Version.DatenPfadTemp + "\temp\Temperatur_" + CStr(VB_Version.Bildnummer) + ".jpg"), Scale)
                        Else
                            Grafik3 = My.Resources.kein_Bild_klein
                        End If
                        'Darstellung Tauwasserausfall
                        VB_Version.Bildnummer += 1
                        Bauteilaufbauten_Grafik_erzeugen(k, 4, VB_Version.Bildnummer)
                        If VB_Bauteilaufbauten(k).Prozent(4) > 0 Then
                            Grafik4 = Scale_Bitmap(Bild_laden(VB_Version.DatenPfadTemp + "\temp\Temperatur_" + CStr(VB_Version.Bildnummer) + ".jpg"), Scale)
                        Else
                            Grafik4 = My.Resources.kein_Bild_klein
                        End If

                        ' The record takes the name, the build-up index k, the U value, the four
                        ' Prozent values, the Glaser-diagram flag and the four images, in that
                        ' order.
                        Druck_18599_WB(0).BauteilListBauteilaufbauten.Add(New Class_Druck_Bauteilaufbauten(VB_Bauteilaufbauten(k).Bezeichnung, k, VB_Bauteilaufbauten(k).UWert, VB_Bauteilaufbauten(k).Prozent(1), VB_Bauteilaufbauten(k).Prozent(2), VB_Bauteilaufbauten(k).Prozent(3), VB_Bauteilaufbauten(k).Prozent(4), VB_Bauteilaufbauten(k).Check_ohne_Glaserdiagram, Grafik1, Grafik2, Grafik3, Grafik4))

                        ' Material lists are added once per diagram index 1 to 4, after the
                        ' build-up record itself.
                        Liste_Bauteilaufbauten_Material_anmelden(k, 1)
                        Liste_Bauteilaufbauten_Material_anmelden(k, 2)
                        Liste_Bauteilaufbauten_Material_anmelden(k, 3)
                        Liste_Bauteilaufbauten_Material_anmelden(k, 4)

                        ' Counted only for named build-ups, so blank slots do not turn the details
                        ' section on.
                        i += 1
                    End If

                End With

            Next
            ' The report reads Ergebnisse.Bauteildetails.Aktiv to decide whether to show the
            ' build-up details. It is True as soon as one build-up was registered.
            If i > 0 Then
                'Setzen der Variable, dass die Details angezeigt werden
                ListLabel.Variables.Add("Ergebnisse.Bauteildetails.Aktiv", True)
            Else
                ListLabel.Variables.Add("Ergebnisse.Bauteildetails.Aktiv", False)

            End If
        Catch ex As Exception
            ' An exception here stops before the variable is added, so the report gets no
            ' Ergebnisse.Bauteildetails.Aktiv value from this run.
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Returns a new bitmap whose size is the source size times Scale, with the source drawn
    ''' stretched to fill it. The source bitmap is left as it is.
    ''' </summary>
    Private Function Scale_Bitmap(ByVal pic As Bitmap, ByVal Scale As Single) As Bitmap
        ' CInt rounds halves to the nearest even number, so a width of 333 at scale 0.5 gives
        ' 166.5 and then 166. A scale that rounds a side to 0 makes the Bitmap constructor throw.
        Dim new_wid As Integer = CInt(pic.Width * Scale)
        Dim new_hgt As Integer = CInt(pic.Height * Scale)
        Dim bm As New Bitmap(new_wid, new_hgt)
        ' The Using block releases the Graphics object as soon as drawing ends. The finished
        ' bitmap belongs to the caller.
        Using gr As Graphics = Graphics.FromImage(bm)
            gr.DrawImage(pic, 0, 0, bm.Width, bm.Height)
        End Using
        ' The returned bitmap is stored in the Class_Druck_Bauteilaufbauten record and is not
        ' disposed here.
        Return bm
    End Function


End Class
