' Copies the building components held in the global arrays VB_BT_* into the typed print lists of
' Druck_4108(0), which the reporting engine then reads. Each Liste_*_anmelden method clears its
' list, walks its array from index 1 to the matching VB_Anzahl_BT_* count, and skips slots whose
' Bezeichnung is empty. For every other slot it fills the scratch arrays j_T (text) and j_N
' (numbers) and passes them in fixed order to a Class_Druck_Bauteile_* constructor.
' Liste_Bauteilaufbauten_anmelden also renders four images per layer structure through numbered
' temp files, adds material rows, and sets a report variable that says whether any structure was
' added. Each method catches its own exceptions and shows them in a message box, so a failure
' leaves only that list partly filled.
Imports combit.Reporting
Imports System.Drawing
Imports System
Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one print row per named wall. The source index i goes into j_N(0), so numbering
    ''' follows array positions, not row count: if slots 1 and 3 are named and slot 2 is empty, the
    ''' rows are numbered 1 and 3. j_T and j_N are reused for every wall, and each slot that is
    ''' passed on is overwritten each time, so no values carry over from the previous wall.
    ''' </summary>
    Private Sub Liste_Wand_anmelden()
        Try
            Dim i As Integer
            Dim j_T(100) As String
            Dim j_N(100) As Single
            ' Clearing first lets the method run again before another print without duplicating
            ' rows.
            Druck_4108(0).BauteilListWand.Clear()
            For i = 1 To VB_Anzahl_BT_Wand
                With VB_BT_Wand(i)
                    ' A slot with an empty name counts as unused and produces no row.
                    If .Bezeichnung <> "" Then
                        ' The suffix is always joined with a space, so an empty Bezeichnungszusatz
                        ' leaves a trailing blank in the printed name.
                        j_T(0) = .Bezeichnung & " " & .Bezeichnungszusatz
                        j_T(1) = .Flaeche_Formel
                        ' Bauteilaufbauten holds an index into VB_Bauteilaufbauten. Zero means no
                        ' structure is assigned and prints the localized "not present" label. A
                        ' positive value prints that structure's name.
                        Select Case .Bauteilaufbauten
                            Case Is = 0
                                j_T(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                j_T(2) = VB_Bauteilaufbauten(.Bauteilaufbauten).Bezeichnung
                        End Select
                        j_T(3) = .Nutzungsart_Lang
                        j_T(4) = .Himmelsrichtung_Lang
                        j_T(5) = .Opak_Lang
                        j_T(6) = Bauteilverfahren_Text(.Bauteilverfahren)
                        ' j_T is a String array, so the U-value and rating fields are converted to
                        ' text when they are assigned here and in the next lines.
                        j_T(7) = .Bauteilverfahren_UWert_Ist
                        j_T(8) = .Bauteilverfahren_UWert_Soll
                        j_T(9) = .Bauteilverfahren_Bewertung
                        j_T(10) = .Mindestwaermeschutz_RWert_Ist
                        j_T(11) = .Mindestwaermeschutz_RWert_Soll
                        j_T(12) = .Mindestwaermeschutz_Bewertung
                        ' The index is stored as Single, like the measured values, because it
                        ' travels in the same numeric array.
                        j_N(0) = i
                        j_N(1) = .Flaeche
                        j_N(2) = .Abzugsflaeche
                        j_N(3) = .UWert
                        j_N(4) = .UWert_Referenz
                        j_N(5) = .FX
                        j_N(6) = .Neigung
                        ' The constructor takes its arguments by position: 13 texts, then 7
                        ' numbers. Any new field must go into the same slot here and in the
                        ' constructor's parameter list, or columns shift silently.
                        Druck_4108(0).BauteilListWand.Add(New Class_Druck_Bauteile_Wand( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_T(3), _
                        j_T(4), _
                        j_T(5), _
                        j_T(6), _
                        j_T(7), _
                        j_T(8), _
                        j_T(9), _
                        j_T(10), _
                        j_T(11), _
                        j_T(12), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4), _
                        j_N(5), _
                        j_N(6) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' An exception stops the loop at the failing wall. Rows added before it stay in the
            ' list, and the message box shows the message followed directly by the stack trace.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds print rows for floor slabs. Unlike walls, these rows have no orientation, opacity or
    ''' deduction area. Text slots 11 and 12 hold the formulas for the slab area and perimeter, and
    ''' numeric slots 5 and 6 hold their values.
    ''' </summary>
    Private Sub Liste_Sohle_anmelden()
        Try
            Dim i As Integer
            Dim j_T(100) As String
            Dim j_N(100) As Single
            ' Cleared before filling, so calling it twice does not double the slab rows.
            Druck_4108(0).BauteilListSohle.Clear()
            For i = 1 To VB_Anzahl_BT_Sohle
                With VB_BT_Sohle(i)
                    If .Bezeichnung <> "" Then
                        j_T(0) = .Bezeichnung & " " & .Bezeichnungszusatz
                        j_T(1) = .Flaeche_Formel
                        ' Zero prints the localized "not present" label. A positive value looks up
                        ' the assigned structure's name in VB_Bauteilaufbauten.
                        Select Case .Bauteilaufbauten
                            Case Is = 0
                                j_T(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                j_T(2) = VB_Bauteilaufbauten(.Bauteilaufbauten).Bezeichnung
                        End Select
                        j_T(3) = .Nutzungsart_Lang
                        j_T(4) = Bauteilverfahren_Text(.Bauteilverfahren)
                        j_T(5) = .Bauteilverfahren_UWert_Ist
                        j_T(6) = .Bauteilverfahren_UWert_Soll
                        j_T(7) = .Bauteilverfahren_Bewertung
                        j_T(8) = .Mindestwaermeschutz_RWert_Ist
                        j_T(9) = .Mindestwaermeschutz_RWert_Soll
                        j_T(10) = .Mindestwaermeschutz_Bewertung
                        ' Each formula text here pairs with a value further down: slot 11 goes
                        ' with j_N(5) and slot 12 with j_N(6).
                        j_T(11) = .Bodenplattenmass_Flaeche_Formel
                        j_T(12) = .Bodenplattenmass_Umfang_Formel
                        ' The array position, not a running count, becomes the row number.
                        j_N(0) = i
                        j_N(1) = .Flaeche
                        j_N(2) = .UWert
                        j_N(3) = .UWert_Referenz
                        j_N(4) = .FX
                        j_N(5) = .Bodenplattenmass_Flaeche
                        j_N(6) = .Bodenplattenmass_Umfang
                        ' Argument order, 13 texts then 7 numbers, must match the
                        ' Class_Druck_Bauteile_Sohle constructor.
                        Druck_4108(0).BauteilListSohle.Add(New Class_Druck_Bauteile_Sohle( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_T(3), _
                        j_T(4), _
                        j_T(5), _
                        j_T(6), _
                        j_T(7), _
                        j_T(8), _
                        j_T(9), _
                        j_T(10), _
                        j_T(11), _
                        j_T(12), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4), _
                        j_N(5), _
                        j_N(6) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' The rows added before the failure are kept, and later slabs are not processed.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds print rows for ceilings: 12 texts and 5 numbers. Opacity is included but orientation,
    ''' deduction area and inclination are not, so the text slots after 3 are shifted by one
    ''' compared with walls.
    ''' </summary>
    Private Sub Liste_Decke_anmelden()
        Try
            Dim i As Integer
            Dim j_T(100) As String
            Dim j_N(100) As Single
            ' Clearing first keeps repeated print preparation from piling up ceiling rows.
            Druck_4108(0).BauteilListDecke.Clear()
            For i = 1 To VB_Anzahl_BT_Decke
                With VB_BT_Decke(i)
                    If .Bezeichnung <> "" Then
                        j_T(0) = .Bezeichnung & " " & .Bezeichnungszusatz
                        j_T(1) = .Flaeche_Formel
                        ' Zero selects the localized "not present" label, and a positive number
                        ' selects the referenced structure's name.
                        Select Case .Bauteilaufbauten
                            Case Is = 0
                                j_T(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                j_T(2) = VB_Bauteilaufbauten(.Bauteilaufbauten).Bezeichnung
                        End Select
                        j_T(3) = .Nutzungsart_Lang
                        j_T(4) = .Opak_Lang
                        j_T(5) = Bauteilverfahren_Text(.Bauteilverfahren)
                        j_T(6) = .Bauteilverfahren_UWert_Ist
                        j_T(7) = .Bauteilverfahren_UWert_Soll
                        j_T(8) = .Bauteilverfahren_Bewertung
                        j_T(9) = .Mindestwaermeschutz_RWert_Ist
                        j_T(10) = .Mindestwaermeschutz_RWert_Soll
                        j_T(11) = .Mindestwaermeschutz_Bewertung
                        ' The row number is the source slot, so empty slots leave gaps in the
                        ' numbering.
                        j_N(0) = i
                        j_N(1) = .Flaeche
                        j_N(2) = .UWert
                        j_N(3) = .UWert_Referenz
                        j_N(4) = .FX
                        ' This constructor takes 12 texts and 5 numbers, one text and two numbers
                        ' fewer than the wall version.
                        Druck_4108(0).BauteilListDecke.Add(New Class_Druck_Bauteile_Decke( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_T(3), _
                        j_T(4), _
                        j_T(5), _
                        j_T(6), _
                        j_T(7), _
                        j_T(8), _
                        j_T(9), _
                        j_T(10), _
                        j_T(11), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' On failure the ceiling list keeps whatever was added before the exception.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds roof rows with the same 13-text/7-number layout as walls, including orientation,
    ''' opacity, deduction area and inclination. The name is printed without a Bezeichnungszusatz.
    ''' </summary>
    Private Sub Liste_Dach_anmelden()
        Try
            Dim i As Integer
            Dim j_T(100) As String
            Dim j_N(100) As Single
            ' Cleared first so that each print starts with only the current roofs.
            Druck_4108(0).BauteilListDach.Clear()
            For i = 1 To VB_Anzahl_BT_Dach
                With VB_BT_Dach(i)
                    If .Bezeichnung <> "" Then
                        j_T(0) = .Bezeichnung
                        j_T(1) = .Flaeche_Formel
                        ' Zero gives the localized "not present" text. A positive value gives the
                        ' referenced structure's name.
                        Select Case .Bauteilaufbauten
                            Case Is = 0
                                j_T(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                j_T(2) = VB_Bauteilaufbauten(.Bauteilaufbauten).Bezeichnung
                        End Select
                        j_T(3) = .Nutzungsart_Lang
                        j_T(4) = .Himmelsrichtung_Lang
                        j_T(5) = .Opak_Lang
                        j_T(6) = Bauteilverfahren_Text(.Bauteilverfahren)
                        j_T(7) = .Bauteilverfahren_UWert_Ist
                        j_T(8) = .Bauteilverfahren_UWert_Soll
                        j_T(9) = .Bauteilverfahren_Bewertung
                        j_T(10) = .Mindestwaermeschutz_RWert_Ist
                        j_T(11) = .Mindestwaermeschutz_RWert_Soll
                        j_T(12) = .Mindestwaermeschutz_Bewertung
                        ' Numeric slots hold the source index, area, deduction area, U-value,
                        ' reference U-value, FX and inclination, in that order.
                        j_N(0) = i
                        j_N(1) = .Flaeche
                        j_N(2) = .Abzugsflaeche
                        j_N(3) = .UWert
                        j_N(4) = .UWert_Referenz
                        j_N(5) = .FX
                        j_N(6) = .Neigung
                        ' Positional arguments must stay in step with the
                        ' Class_Druck_Bauteile_Dach constructor.
                        Druck_4108(0).BauteilListDach.Add(New Class_Druck_Bauteile_Dach( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_T(3), _
                        j_T(4), _
                        j_T(5), _
                        j_T(6), _
                        j_T(7), _
                        j_T(8), _
                        j_T(9), _
                        j_T(10), _
                        j_T(11), _
                        j_T(12), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4), _
                        j_N(5), _
                        j_N(6) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' A failure ends roof processing and leaves the rows already added.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds basement rows with the same layout as floor slabs, including slab area and perimeter
    ''' formulas and values, but without a name suffix.
    ''' </summary>
    Private Sub Liste_Keller_anmelden()
        Try
            Dim i As Integer
            Dim j_T(100) As String
            Dim j_N(100) As Single
            ' Clearing first avoids duplicate basement rows on a repeated call.
            Druck_4108(0).BauteilListKeller.Clear()
            For i = 1 To VB_Anzahl_BT_Keller
                With VB_BT_Keller(i)
                    If .Bezeichnung <> "" Then
                        j_T(0) = .Bezeichnung
                        j_T(1) = .Flaeche_Formel
                        ' Zero maps to the localized "not present" label. A positive value maps to
                        ' the structure's name.
                        Select Case .Bauteilaufbauten
                            Case Is = 0
                                j_T(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                j_T(2) = VB_Bauteilaufbauten(.Bauteilaufbauten).Bezeichnung
                        End Select
                        j_T(3) = .Nutzungsart_Lang
                        j_T(4) = Bauteilverfahren_Text(.Bauteilverfahren)
                        j_T(5) = .Bauteilverfahren_UWert_Ist
                        j_T(6) = .Bauteilverfahren_UWert_Soll
                        j_T(7) = .Bauteilverfahren_Bewertung
                        j_T(8) = .Mindestwaermeschutz_RWert_Ist
                        j_T(9) = .Mindestwaermeschutz_RWert_Soll
                        j_T(10) = .Mindestwaermeschutz_Bewertung
                        ' The formula in slot 11 belongs to the value in j_N(5), and the one in
                        ' slot 12 to j_N(6).
                        j_T(11) = .Bodenplattenmass_Flaeche_Formel
                        j_T(12) = .Bodenplattenmass_Umfang_Formel
                        j_N(0) = i
                        j_N(1) = .Flaeche
                        j_N(2) = .UWert
                        j_N(3) = .UWert_Referenz
                        j_N(4) = .FX
                        j_N(5) = .Bodenplattenmass_Flaeche
                        j_N(6) = .Bodenplattenmass_Umfang
                        ' The order of 13 texts and 7 numbers must match the
                        ' Class_Druck_Bauteile_Keller constructor.
                        Druck_4108(0).BauteilListKeller.Add(New Class_Druck_Bauteile_Keller( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_T(3), _
                        j_T(4), _
                        j_T(5), _
                        j_T(6), _
                        j_T(7), _
                        j_T(8), _
                        j_T(9), _
                        j_T(10), _
                        j_T(11), _
                        j_T(12), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4), _
                        j_N(5), _
                        j_N(6) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' Rows before the failure remain in the basement list.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds rows for Abseite components: 11 texts and 5 numbers, the ceiling layout without the
    ''' opacity text.
    ''' </summary>
    Private Sub Liste_Abseite_anmelden()
        Try
            Dim i As Integer
            Dim j_T(100) As String
            Dim j_N(100) As Single
            ' Cleared first so stale rows from an earlier print do not remain.
            Druck_4108(0).BauteilListAbseite.Clear()
            For i = 1 To VB_Anzahl_BT_Abseite
                With VB_BT_Abseite(i)
                    If .Bezeichnung <> "" Then
                        j_T(0) = .Bezeichnung
                        j_T(1) = .Flaeche_Formel
                        ' Zero prints the localized "not present" label. A positive value prints
                        ' the referenced structure's name.
                        Select Case .Bauteilaufbauten
                            Case Is = 0
                                j_T(2) = MySprache(My.Settings.Beschriftung_Nicht_vorhanden)
                            Case Is > 0
                                j_T(2) = VB_Bauteilaufbauten(.Bauteilaufbauten).Bezeichnung
                        End Select
                        j_T(3) = .Nutzungsart_Lang
                        j_T(4) = Bauteilverfahren_Text(.Bauteilverfahren)
                        j_T(5) = .Bauteilverfahren_UWert_Ist
                        j_T(6) = .Bauteilverfahren_UWert_Soll
                        j_T(7) = .Bauteilverfahren_Bewertung
                        j_T(8) = .Mindestwaermeschutz_RWert_Ist
                        j_T(9) = .Mindestwaermeschutz_RWert_Soll
                        j_T(10) = .Mindestwaermeschutz_Bewertung
                        ' The source index becomes the row number, gaps included.
                        j_N(0) = i
                        j_N(1) = .Flaeche
                        j_N(2) = .UWert
                        j_N(3) = .UWert_Referenz
                        j_N(4) = .FX
                        ' The constructor expects exactly 11 texts followed by 5 numbers.
                        Druck_4108(0).BauteilListAbseite.Add(New Class_Druck_Bauteile_Abseite( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_T(3), _
                        j_T(4), _
                        j_T(5), _
                        j_T(6), _
                        j_T(7), _
                        j_T(8), _
                        j_T(9), _
                        j_T(10), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' A failure leaves the rows added so far and skips the rest.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds rows for TWD components with only name, area formula and orientation as text. Numbers
    ''' are index, area, U-value, UeWert and FX. There is no structure lookup and no rating.
    ''' </summary>
    Private Sub Liste_TWD_anmelden()
        Try
            Dim i As Integer
            Dim j_T(100) As String
            Dim j_N(100) As Single
            ' Clearing first keeps repeated calls from duplicating TWD rows.
            Druck_4108(0).BauteilListTWD.Clear()
            For i = 1 To VB_Anzahl_BT_TWD
                With VB_BT_TWD(i)
                    If .Bezeichnung <> "" Then
                        j_T(0) = .Bezeichnung
                        j_T(1) = .Flaeche_Formel
                        j_T(2) = .Himmelsrichtung_Lang
                        ' Numeric order here is index, area, UWert, UeWert, FX, and the
                        ' constructor must receive them in that order.
                        j_N(0) = i
                        j_N(1) = .Flaeche
                        j_N(2) = .UWert
                        j_N(3) = .UeWert
                        j_N(4) = .FX
                        Druck_4108(0).BauteilListTWD.Add(New Class_Druck_Bauteile_TWD( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' Rows added before an exception stay in the TWD list.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds window rows from overall U- and g-values instead of a layer structure, so there is no
    ''' structure lookup. The scratch arrays are declared before the Try, but they are still used
    ''' only inside it.
    ''' </summary>
    Private Sub Liste_Fenster_anmelden()
        Dim i As Integer
        Dim j_T(100) As String
        Dim j_N(100) As Single
        Try
            ' Cleared first so each print lists only the current windows.
            Druck_4108(0).BauteilListFenster.Clear()
            For i = 1 To VB_Anzahl_BT_Fenster
                With VB_BT_Fenster(i)
                    If .Bezeichnung <> "" Then
                        ' The name and suffix are always joined with a space, even when the suffix
                        ' is empty.
                        j_T(0) = .Bezeichnung & " " & .Bezeichnungszusatz
                        j_T(1) = .Nutzungsart_Lang
                        j_T(2) = .Himmelsrichtung_Lang
                        j_T(3) = Bauteilverfahren_Text(.Bauteilverfahren)
                        j_T(4) = .Bauteilverfahren_UWert_Ist
                        j_T(5) = .Bauteilverfahren_UWert_Soll
                        j_T(6) = .Bauteilverfahren_Bewertung
                        ' Numeric slots hold the index, area, overall U-value, reference U-value,
                        ' overall g-value, reference g-value and FX.
                        j_N(0) = i
                        j_N(1) = .Flaeche
                        j_N(2) = .UWert_Gesamt
                        j_N(3) = .UWert_Referenz
                        j_N(4) = .GWert_Gesamt
                        j_N(5) = .GWert_Referenz
                        j_N(6) = .FX
                        ' The Class_Druck_Bauteile_Fenster constructor expects 7 texts followed by
                        ' 7 numbers.
                        Druck_4108(0).BauteilListFenster.Add(New Class_Druck_Bauteile_Fenster( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_T(3), _
                        j_T(4), _
                        j_T(5), _
                        j_T(6), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4), _
                        j_N(5), _
                        j_N(6) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' A failure stops the loop, and the window rows added before it remain.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds roof-window rows with the same 7-text/7-number layout as windows, but the name has no
    ''' suffix.
    ''' </summary>
    Private Sub Liste_Dachfenster_anmelden()
        Dim i As Integer
        Dim j_T(100) As String
        Dim j_N(100) As Single
        Try
            ' Clearing first prevents repeated rows for roof windows.
            Druck_4108(0).BauteilListDachfenster.Clear()
            For i = 1 To VB_Anzahl_BT_Dachfenster
                With VB_BT_Dachfenster(i)
                    If .Bezeichnung <> "" Then
                        j_T(0) = .Bezeichnung
                        j_T(1) = .Nutzungsart_Lang
                        j_T(2) = .Himmelsrichtung_Lang
                        j_T(3) = Bauteilverfahren_Text(.Bauteilverfahren)
                        j_T(4) = .Bauteilverfahren_UWert_Ist
                        j_T(5) = .Bauteilverfahren_UWert_Soll
                        j_T(6) = .Bauteilverfahren_Bewertung
                        ' Same numeric order as windows: index, area, U total, U reference, g
                        ' total, g reference, FX.
                        j_N(0) = i
                        j_N(1) = .Flaeche
                        j_N(2) = .UWert_Gesamt
                        j_N(3) = .UWert_Referenz
                        j_N(4) = .GWert_Gesamt
                        j_N(5) = .GWert_Referenz
                        j_N(6) = .FX
                        ' The order of arguments must match the Class_Druck_Bauteile_Dachfenster
                        ' constructor.
                        Druck_4108(0).BauteilListDachfenster.Add(New Class_Druck_Bauteile_Dachfenster( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_T(3), _
                        j_T(4), _
                        j_T(5), _
                        j_T(6), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4), _
                        j_N(5), _
                        j_N(6) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' The rows added so far are kept when an exception ends the loop.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds room rows. Each formula text j_T(k) for k = 1 to 5 pairs with the computed value
    ''' j_N(k): gross area, net area, ventilation volume, gross volume and usable area.
    ''' </summary>
    Private Sub Liste_Raum_anmelden()
        Dim i As Integer
        Dim j_T(100) As String
        Dim j_N(100) As Single
        Try
            ' Cleared first so repeated calls do not duplicate room rows.
            Druck_4108(0).BauteilListRaum.Clear()
            For i = 1 To VB_Anzahl_BT_Raum
                With VB_BT_Raum(i)
                    If .Bezeichnung <> "" Then
                        j_T(0) = .Bezeichnung
                        j_T(1) = .Bruttoflaeche_Formel
                        j_T(2) = .Nettoflaeche_Formel
                        j_T(3) = .Lueftungsvolumen_Formel
                        j_T(4) = .Bruttovolumen_Formel
                        j_T(5) = .Nutzflaeche_Formel
                        ' The room's array index becomes its row number, so empty slots leave
                        ' gaps.
                        j_N(0) = i
                        j_N(1) = .Bruttoflaeche
                        j_N(2) = .Nettoflaeche
                        j_N(3) = .Lueftungsvolumen
                        j_N(4) = .Bruttovolumen
                        j_N(5) = .Nutzflaeche
                        ' The constructor expects 6 texts followed by 6 numbers in this order.
                        Druck_4108(0).BauteilListRaum.Add(New Class_Druck_Bauteile_Raum( _
                        j_T(0), _
                        j_T(1), _
                        j_T(2), _
                        j_T(3), _
                        j_T(4), _
                        j_T(5), _
                        j_N(0), _
                        j_N(1), _
                        j_N(2), _
                        j_N(3), _
                        j_N(4), _
                        j_N(5) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' Rooms processed before a failure stay in the list.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Builds winter-garden rows that carry only the name. No numeric array is needed.
    ''' </summary>
    Private Sub Liste_Wintergarten_anmelden()
        Dim i As Integer
        Dim j_T(100) As String
        Try
            ' Clearing first keeps the list limited to the current winter gardens.
            Druck_4108(0).BauteilListWintergarten.Clear()
            For i = 1 To VB_Anzahl_BT_Wintergarten
                With VB_BT_Wintergarten(i)
                    If .Bezeichnung <> "" Then
                        j_T(0) = .Bezeichnung
                        Druck_4108(0).BauteilListWintergarten.Add(New Class_Druck_Bauteile_Wintergarten( _
                        j_T(0) _
                        ))
                    End If
                End With
            Next
        Catch ex As Exception
            ' Names added before an exception remain in the list.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row per named layer structure, with four images, and then its material rows.
    ''' Afterwards it sets Ergebnisse.Bauteildetails.Aktiv to whether at least one structure was
    ''' added. If an exception occurs first, that variable is never set.
    ''' </summary>
    Private Sub Liste_Bauteilaufbauten_anmelden()

        Try
            Dim i As Integer
            ' Z counts the structures added, and that count decides the report flag after the
            ' loop.
            Dim Z As Integer = 0
            ' A scale of 1 makes Scale_Bitmap produce a same-size copy.
            Dim Scale As Single = 1
            For i = 1 To VB_Anzahl_Bauteilaufbauten
                ' The image variables are declared inside the loop, so each structure starts with
                ' all four set to Nothing.
                Dim Grafik1 As Image = Nothing
                Dim Grafik2 As Image = Nothing
                Dim Grafik3 As Image = Nothing
                Dim Grafik4 As Image = Nothing
                With VB_Bauteilaufbauten(i)
                    If VB_Bauteilaufbauten(i).Bezeichnung <> "" Then

                        ' The image number is raised before each render, so every image gets a
                        ' fresh file name. For example, if Bildnummer is 10 when a structure
                        ' starts, its four images are Temperatur_11.jpg to Temperatur_14.jpg.
                        VB_Version.Bildnummer += 1
                        ' The image is rendered even when the percentage below is zero, but it is
                        ' only loaded in the positive case.
                        Bauteilaufbauten_Grafik_erzeugen(i, 1, VB_Version.Bildnummer)
                        If VB_Bauteilaufbauten(i).Prozent(1) > 0 Then
                            ' The path must use the same Bildnummer that was passed to the render
                            ' call. Disposing the loaded image at End Using releases the file, and
                            ' the scaled copy keeps its own pixels.
                            Using src As Image = Drawing.Bitmap.FromFile(VB_Version.DatenPfadTemp & "\temp\Temperatur_" & VB_Version.Bildnummer & ".jpg")
                                Grafik1 = Scale_Bitmap(src, Scale)
                            End Using
                        Else
                            ' A zero or negative share uses the built-in placeholder image instead
                            ' of a rendered one.
                            Grafik1 = My.Resources.kein_Bild_klein
                        End If

                        ' The second image uses the next number and case 2. The same
                        ' load-or-placeholder rule applies.
                        VB_Version.Bildnummer += 1
                        Bauteilaufbauten_Grafik_erzeugen(i, 2, VB_Version.Bildnummer)
                        If VB_Bauteilaufbauten(i).Prozent(2) > 0 Then
                            Using src As Image = Drawing.Bitmap.FromFile(VB_Version.DatenPfadTemp & "\temp\Temperatur_" & VB_Version.Bildnummer & ".jpg")
                                Grafik2 = Scale_Bitmap(src, Scale)
                            End Using
                        Else
                            Grafik2 = My.Resources.kein_Bild_klein
                        End If

                        ' The third image uses case 3 and depends on Prozent(3).
                        VB_Version.Bildnummer += 1
                        Bauteilaufbauten_Grafik_erzeugen(i, 3, VB_Version.Bildnummer)
                        If VB_Bauteilaufbauten(i).Prozent(3) > 0 Then
                            Using src As Image = Drawing.Bitmap.FromFile(VB_Version.DatenPfadTemp & "\temp\Temperatur_" & VB_Version.Bildnummer & ".jpg")
                                Grafik3 = Scale_Bitmap(src, Scale)
                            End Using
                        Else
                            Grafik3 = My.Resources.kein_Bild_klein
                        End If

                        ' The fourth image uses case 4 and depends on Prozent(4).
                        VB_Version.Bildnummer += 1
                        Bauteilaufbauten_Grafik_erzeugen(i, 4, VB_Version.Bildnummer)
                        If VB_Bauteilaufbauten(i).Prozent(4) > 0 Then
                            Using src As Image = Drawing.Bitmap.FromFile(VB_Version.DatenPfadTemp & "\temp\Temperatur_" & VB_Version.Bildnummer & ".jpg")
                                Grafik4 = Scale_Bitmap(src, Scale)
                            End Using
                        Else
                            Grafik4 = My.Resources.kein_Bild_klein
                        End If

                        ' The source index i goes into the row, so material rows and images can be
                        ' matched to the structure.
                        Druck_4108(0).BauteilListBauteilaufbauten.Add(New Class_Druck_Bauteilaufbauten( _
                                .Bezeichnung, _
                                i, _
                                .UWert, _
                                .Prozent(1), .Prozent(2), .Prozent(3), .Prozent(4), _
                                .Check_ohne_Glaserdiagram, Grafik1, Grafik2, Grafik3, Grafik4))

                        ' The material rows are requested for cases 1 to 4, the same case numbers
                        ' used for the four images, after the structure row has been added.
                        Liste_Bauteilaufbauten_Material_anmelden(i, 1)
                        Liste_Bauteilaufbauten_Material_anmelden(i, 2)
                        Liste_Bauteilaufbauten_Material_anmelden(i, 3)
                        Liste_Bauteilaufbauten_Material_anmelden(i, 4)
                        Z += 1
                    End If
                End With
            Next
            ' At least one named structure switches the report's detail section variable to True.
            ' Otherwise False is added.
            If Z > 0 Then
                ListLabel_SE.Variables.Add("Ergebnisse.Bauteildetails.Aktiv", True)
            Else
                ListLabel_SE.Variables.Add("Ergebnisse.Bauteildetails.Aktiv", False)
            End If

        Catch ex As Exception
            ' An exception here ends the loop and skips adding the report variable.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a new bitmap of the source size times Scale, with the source stretched to fill it.
    ''' Each dimension is rounded when the Single product is converted to Integer. For example,
    ''' 100×60 at 0.5 gives 50×30, and with Scale 1 the copy keeps the original size. A scale that
    ''' makes either side zero causes the Bitmap constructor to throw. The caller owns the returned
    ''' bitmap.
    ''' </summary>
    Private Function Scale_Bitmap(ByVal pic As Bitmap, ByVal Scale As Single) As Bitmap
        Dim NewWidth As Integer = pic.Width * Scale
        Dim newheight As Integer = pic.Height * Scale
        Dim returnVal As New Bitmap(NewWidth, newheight)

        ' The Graphics object is disposed right after drawing, and the returned bitmap stays
        ' valid.
        Using g As Graphics = Graphics.FromImage(returnVal)
            g.DrawImage(pic, 0, 0, returnVal.Width, returnVal.Height)
        End Using
        Return returnVal
    End Function

End Class
