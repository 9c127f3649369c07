' Registers, on the report object ListLabel_SE, every variable a report layout needs to print one
' hot-water system: its name, the distribution, storage and generation sections, a
' reference-building text and three images. The only method first produces three images under a
' new picture number, then reads the system record from VB_Allgemein.Wohnbau.Warmwasser, plus
' computed values from Ergebnisse_Projekt.Q_W. For each section it adds a numeric method code with
' its label, a summary text and a detail text, all built in one reused string buffer. Visible
' texts come from MySprache applied to settings keys, and numbers are joined to them as strings.
' The images must exist before their file names are loaded at the end, so the calls must stay in
' that order. With Option Strict Off, the implicit Boolean and numeric conversions used throughout
' compile without explicit casts.
Option Strict Off
Imports combit.Reporting
Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits Form


    ''' <summary>
    ''' Fills the Warmwasser variables for the system at index Anlagennummer. Anlagennummer must be
    ''' valid for both VB_Allgemein.Wohnbau.Warmwasser and Ergebnisse_Projekt.Q_W, because both are
    ''' read with it. The three image calls run before the Try block, so anything they throw goes to
    ''' the caller. Anything thrown later ends registration at that point, shows a message box and
    ''' returns normally, so the caller gets no signal that variables are missing.
    ''' </summary>
    Private Sub ListLabel_Warmwasser_anmelden(ByVal Anlagennummer As Integer)
        ' x counts the groups already written into the current detail text, so that each later
        ' group begins on a new line. y counts the values already written in the current group, so
        ' that each later value gets a separator. Each detail block resets both before use.
        Dim x, y As Integer
        ' These starting values are never read before the detail blocks reset the counters again,
        ' so they serve only as defaults.
        x = 0
        y = 0
        ' Bildnummer is raised once per call, and the same number is used both to produce the
        ' three images and, at the end, to build the file names they are loaded from. For example,
        ' if the field holds 4 on entry, this system's files all carry 5, and the next system's
        ' files carry 6, so earlier files are not reused.
        VB_Version.Bildnummer += 1
        ' Renders the overview graphic for this system under the new number. It has to run before
        ' the loads at the end, which read a file named Anlage_Warmwasser_Grafik_4701_ plus this
        ' number.
        Bild_Warmwasser_Uebersicht(Anlagennummer, VB_Version.Bildnummer)
        ' Produces the project form-sheet image that the end of the method loads as
        ' Warmwasser.Bilder.Formblatt, using the same picture number.
        Bild_Warmwasser_Projekt_speichern(Anlagennummer, VB_Version.Bildnummer)
        ' Produces the reference form-sheet image that is loaded as
        ' Warmwasser.Bilder.Formblatt_Referenz. A fourth image added here would also need its own
        ' load below with the same number.
        Bild_Warmwasser_Referenz_speichern(Anlagennummer, VB_Version.Bildnummer)
        ' Everything from here to the image loads runs inside one Try block. A failure in any
        ' step, such as a bad index into a table, skips all the steps after it, while variables
        ' already added stay registered.
        Try
            ' Inside this With, every .Variables.Add goes to the report object. The dotted names
            ' are the keys the layout binds to, so renaming one, for example
            ' Warmwasser.Verteilung.Beschreibung, breaks the matching field in the layout. Nested
            ' With blocks on the system record further down change what the leading dot means for
            ' their span.
            With ListLabel_SE
                ' The system's own name is passed through unchanged and is not run through
                ' MySprache, so it prints exactly as it was entered.
                .Variables.Add("Warmwasser.Bezeichnung", VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).Bezeichnung)

                ' Maps the distribution method code to one of four method labels, shifted by one:
                ' code 0 gives Berechnungsverfahren_1 and code 3 gives Berechnungsverfahren_4. It
                ' also stores the raw code so the layout can branch on it. For example, code 2
                ' adds the label Berechnungsverfahren_3 and the number 2. A code outside 0 to 3
                ' adds neither variable for distribution.
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_verfahren
                    Case 0
                        .Variables.Add("Warmwasser.Verteilung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
                        .Variables.Add("Warmwasser.Verteilung.Berechnungsart", 0)
                    Case 1
                        .Variables.Add("Warmwasser.Verteilung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
                        .Variables.Add("Warmwasser.Verteilung.Berechnungsart", 1)
                    Case 2
                        .Variables.Add("Warmwasser.Verteilung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
                        .Variables.Add("Warmwasser.Verteilung.Berechnungsart", 2)
                    Case 3
                        .Variables.Add("Warmwasser.Verteilung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
                        .Variables.Add("Warmwasser.Verteilung.Berechnungsart", 3)
                End Select

                ' Beschreibung is reused as the text buffer for every description and detail text in
                ' this method. It is set back to "" before each new section, so no text carries
                ' over.
                Dim Beschreibung As String = ""
                'Verteilung
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_verfahren
                    ' Methods 0, 1 and 2 share the basic distribution summary. It is a system
                    ' label followed by attributes joined with ", ". Method 3 adds nothing here,
                    ' and method 2 gets more parts from the next block.
                    Case 0, 1, 2
                        ' q_tw_d_system 0 takes the central branch and 1 the decentral branch. Any
                        ' other value leaves the buffer empty, and because the method-2 block
                        ' below also requires system 0, the summary then stays empty.
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_system
                            Case 0
                                ' A central system summary is built in this order: system label,
                                ' circulation, thermal envelope, then the optional installation
                                ' wall. For example, system 0, Zirkulation 0, thermischer_huelle 1
                                ' and Installationswand True give the Zentrales_System text, then
                                ' mit_Zirkulation, innerhalb_thermische_Huelle and
                                ' Installationswand_2, joined by ", ".
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Zentrales_System)
                                ' Code 0 selects the mit_Zirkulation text and code 1 the
                                ' ohne_Zirkulation text. Any other code leaves out the circulation
                                ' part without leaving a stray comma, because each part carries
                                ' its own leading ", ".
                                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_Zirkulation
                                    Case 0
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_mit_Zirkulation)
                                    Case 1
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_ohne_Zirkulation)
                                End Select
                                ' For the thermal envelope, code 0 picks the ausserhalb text and
                                ' code 1 the innerhalb text. The storage section uses the same
                                ' mapping for its own q_tw_s_thermischer_huelle.
                                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_thermischer_huelle
                                    Case 0
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle)
                                    Case 1
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle)
                                End Select
                                ' This is a Boolean that adds text only when it is True. No
                                ' "without installation wall" wording exists, so False simply ends
                                ' the summary after the envelope part.
                                If VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_Installationswand Then
                                    Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Installationswand_2)
                                End If
                            ' A decentral system reports only its per-strand variant. Circulation,
                            ' envelope and installation-wall settings stored in the record are not
                            ' printed for it.
                            Case 1
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Dezentrales_System)
                                ' Codes 0 to 3 map to the Verteilung_System_1 to _4 labels, again
                                ' shifted by one. Other codes leave the summary as the bare
                                ' Dezentrales_System text.
                                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_system_pro_Strang
                                    Case 0
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Verteilung_System_1)
                                    Case 1
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Verteilung_System_2)
                                    Case 2
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Verteilung_System_3)
                                    Case 3
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Verteilung_System_4)
                                End Select
                        End Select
                End Select
                ' This block appends more parts only for method 2 with a central system, after the
                ' parts added above. It adds three existing-system codes in the fixed order V, S,
                ' SL. All three read the same twelve-label table, Bestand_Verteilsysteme_1 to _12,
                ' at code plus one. For example, V = 0, S = 3 and SL = 11 append ", " with label
                ' 1, ", " with label 4, and ", " with label 12.
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_verfahren
                    Case 2
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_system
                            Case 0
                                ' This is the first of the three codes. A value outside 0 to 11
                                ' drops only this part, and the S and SL parts are still appended.
                                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_Bestand_Verteilsysteme_V   'Bestand Verteilsysteme
                                    Case 0
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_1)
                                    Case 1
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_2)
                                    Case 2
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_3)
                                    Case 3
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_4)
                                    Case 4
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_5)
                                    Case 5
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_6)
                                    Case 6
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_7)
                                    Case 7
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_8)
                                    Case 8
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_9)
                                    Case 9
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_10)
                                    Case 10
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_11)
                                    Case 11
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_12)
                                End Select
                                ' This uses the same table and offset as the V code above.
                                ' Changing a Bestand label here means changing all three lists,
                                ' because each repeats the whole mapping.
                                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_Bestand_Verteilsysteme_S
                                    Case 0
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_1)
                                    Case 1
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_2)
                                    Case 2
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_3)
                                    Case 3
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_4)
                                    Case 4
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_5)
                                    Case 5
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_6)
                                    Case 6
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_7)
                                    Case 7
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_8)
                                    Case 8
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_9)
                                    Case 9
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_10)
                                    Case 10
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_11)
                                    Case 11
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_12)
                                End Select
                                ' This third code completes the method-2 summary. With all three
                                ' codes outside 0 to 11, the text is the same as the one built by
                                ' the shared block for methods 0 to 2.
                                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_Bestand_Verteilsysteme_SL
                                    Case 0
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_1)
                                    Case 1
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_2)
                                    Case 2
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_3)
                                    Case 3
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_4)
                                    Case 4
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_5)
                                    Case 5
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_6)
                                    Case 6
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_7)
                                    Case 7
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_8)
                                    Case 8
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_9)
                                    Case 9
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_10)
                                    Case 10
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_11)
                                    Case 11
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_12)
                                End Select
                        End Select
                End Select
                ' For method 3 the summary is forced to be empty. No branch above appends anything
                ' for method 3, so this keeps the result empty even if parts are added to those
                ' branches later.
                If VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_verfahren = 3 Then
                    Beschreibung = ""
                End If
                ' Registers the distribution summary. It is an empty string for method 3, or when
                ' the system code is neither 0 nor 1.
                .Variables.Add("Warmwasser.Verteilung.Beschreibung", Beschreibung)
                'Details Verteilung
                Beschreibung = ""
                ' Distribution details exist only for method 1, and every other method registers
                ' an empty string. The text has one line per group, in the order pump, horizontal
                ' distribution, riser (Strangleitung) and branch (Stichleitung). Each line reads
                ' "Group: name = value unit, name = value unit". For example, with run time 8760,
                ' power input 25 and a horizontal length of 12 checked, the result is the pump
                ' label with both values, a carriage return, then the horizontal label with "= 12
                ' m".
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_d_verfahren
                    Case 1
                        ' Inside this With the leading dot refers to the system record, not to
                        ' ListLabel_SE. That is why nothing is registered until the With ends.
                        With VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer)
                            x = 0
                            y = 0
                            ' The group header is written only when at least one of the group's
                            ' check flags is set, so a group with nothing checked leaves no empty
                            ' heading. VB's Or on Booleans evaluates every operand.
                            If .q_tw_d_Detailwert_Check_Laufzeit Or .q_tw_d_Detailwert_Check_Leistungsaufnahme Then
                                ' The carriage return goes before every group except the first one
                                ' written. Here x was just reset, so the test is always false for
                                ' the pump group. It matters for the later groups, where x counts
                                ' the headers already written.
                                If x > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Zirkulationspumpe) & ": "
                                x += 1
                            End If
                            ' Each value is gated by its own check flag. y puts ", " between
                            ' values in the same group but not before the first one, so "run time,
                            ' power" never starts with a comma.
                            If .q_tw_d_Detailwert_Check_Laufzeit Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' Values are turned into text with CType to String. That uses the
                                ' current culture and no fixed number of decimals, unlike the
                                ' FormatNumber calls in the summaries, so 8760.5 may print as
                                ' 8760,5 on a German system.
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Pumpenlaufzeit) & " = " & CType(.q_tw_d_Detailwert_Laufzeit, String) & " h"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Leistungsaufnahme Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_PumpenLeistungsaufnahme) & " = " & CType(.q_tw_d_Detailwert_Leistungsaufnahme, String) & " W"
                                y += 1
                            End If
                            ' y goes back to zero so the first horizontal value follows its header
                            ' without a comma. x is kept, so the header is preceded by a carriage
                            ' return whenever the pump line was written.
                            y = 0
                            ' The horizontal group is headed if any of its four flags is set. The
                            ' values always print in the order length, heat transfer coefficient,
                            ' mean ambient temperature, heat loss factor, whatever order they were
                            ' checked in.
                            If .q_tw_d_Detailwert_Check_Horizontal_Laenge Or .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient Or .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur Or .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor Then
                                If x > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_horizontale_Verteilung) & ": "
                                x += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Horizontal_Laenge Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' Pipe length is printed with the unit " m". The same
                                ' Leitungslaenge label is reused for the riser and branch groups,
                                ' so the group header is what tells them apart.
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Leitungslaenge) & " = " & CType(.q_tw_d_Detailwert_Horizontal_Laenge, String) & " m"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Waermedurchgangskoeffizient) & " = " & CType(.q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient, String) & " W/mK"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' Chr(176) is the degree sign, so the unit reads " °C", for
                                ' example "= 20 °C".
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_mittl_Umgebungstemperatur) & " = " & CType(.q_tw_d_Detailwert_Horizontal_Umgebungstemperatur, String) & " " & Chr(176) & "C"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' The heat loss factor is printed without a unit, unlike the other
                                ' three horizontal values.
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Waermeverlustfaktor) & " = " & CType(.q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor, String)
                                y += 1
                            End If
                            ' Resets the per-group counter for the riser group. If only pump and
                            ' riser values are checked, the horizontal header is skipped, and the
                            ' riser line follows the pump line after a single carriage return.
                            y = 0
                            ' The riser group uses the same four value kinds and the same labels
                            ' as the horizontal group, read from the Strangleitung fields.
                            If .q_tw_d_Detailwert_Check_Strangleitung_Laenge Or .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient Or .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur Or .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor Then
                                If x > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Strangleitung) & ": "
                                x += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Strangleitung_Laenge Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Leitungslaenge) & " = " & CType(.q_tw_d_Detailwert_Strangleitung_Laenge, String) & " m"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Waermedurchgangskoeffizient) & " = " & CType(.q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient, String) & " W/mK"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_mittl_Umgebungstemperatur) & " = " & CType(.q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur, String) & " " & Chr(176) & "C"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Waermeverlustfaktor) & " = " & CType(.q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor, String)
                                y += 1
                            End If
                            ' Resets the per-group counter for the branch group, which is the last
                            ' distribution group. x still reflects every header written above it.
                            y = 0
                            ' The branch group mirrors the riser group field by field. Adding a
                            ' fifth value to one group needs matching changes in its header
                            ' condition, its value test and its text.
                            If .q_tw_d_Detailwert_Check_Stichleitung_Laenge Or .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient Or .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur Or .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor Then
                                If x > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Stichleitung) & ": "
                                x += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Stichleitung_Laenge Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Leitungslaenge) & " = " & CType(.q_tw_d_Detailwert_Stichleitung_Laenge, String) & " m"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Waermedurchgangskoeffizient) & " = " & CType(.q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient, String) & " W/mK"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_mittl_Umgebungstemperatur) & " = " & CType(.q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur, String) & " " & Chr(176) & "C"
                                y += 1
                            End If
                            If .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Waermeverlustfaktor) & " = " & CType(.q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor, String)
                                y += 1
                            End If
                        End With
                    ' Methods 0, 2 and 3, and any other code, get no detail text.
                    Case Else
                        Beschreibung = ""
                End Select
                ' Registers the distribution details. They are multi-line only when more than one
                ' group was written, and the lines are separated by vbCr alone.
                .Variables.Add("Warmwasser.Verteilung.Detailbeschreibung", Beschreibung)
                '------------------------------
                'Speicherung
                Beschreibung = ""
                ' Storage uses the same method-code-to-label mapping as distribution: code n
                ' selects Berechnungsverfahren_(n+1) and stores n. Codes outside 0 to 3 add
                ' neither storage method variable.
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_verfahren
                    Case 0
                        .Variables.Add("Warmwasser.Speicherung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
                        .Variables.Add("Warmwasser.Speicherung.Berechnungsart", 0)
                    Case 1
                        .Variables.Add("Warmwasser.Speicherung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
                        .Variables.Add("Warmwasser.Speicherung.Berechnungsart", 1)
                    Case 2
                        .Variables.Add("Warmwasser.Speicherung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
                        .Variables.Add("Warmwasser.Speicherung.Berechnungsart", 2)
                    Case 3
                        .Variables.Add("Warmwasser.Speicherung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
                        .Variables.Add("Warmwasser.Speicherung.Berechnungsart", 3)
                End Select
                ' Which storage-type codes are valid depends on the method. Methods 0 and 1 read
                ' codes 0 to 5 as Speicherart_1 to _6, and method 2 reads codes 6 to 12 as
                ' Speicherart_7 to _13. Method 3 gives an empty summary. A code outside its
                ' method's range leaves out the type, and the envelope part then starts the text
                ' with ", ".
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_verfahren
                    Case 0, 1
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_Speicherart
                            Case 0
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_1)
                            Case 1
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_2)
                            Case 2
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_3)
                            Case 3
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_4)
                            Case 4
                                ' Storage type 4 also shows the solar part volume from the
                                ' computed results, not from the input record, with one decimal
                                ' from FormatNumber. For example, a volume of 300 prints as
                                ' "(…Solarteil > 300.0 l)", or 300,0 under a German culture. The
                                ' results for this index must be current for the figure to match
                                ' the input.
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_5) & " (" & MySprache(My.Settings.Beschriftung_Speicherinhalt_Solarteil) & " > " & FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Anlagennummer).q_tw_s_Volumen_Solarspeicher, 1) & " l)"
                            Case 5
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_6)
                        End Select
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_thermischer_huelle
                            Case 0
                                Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle)
                            Case 1
                                Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle)
                        End Select
                        ' The reheating part is added only for storage type 5. Code 0 gives
                        ' Nachheizung_1 and code 1 gives Nachheizung_2, each after the Nachheizung
                        ' label and a space.
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_Speicherart
                            Case 5
                                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_Nachheizung
                                    Case 0
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Nachheizung) & " " & MySprache(My.Settings.Beschriftung_Nachheizung_1)
                                    Case 1
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Nachheizung) & " " & MySprache(My.Settings.Beschriftung_Nachheizung_2)
                                End Select
                        End Select
                    ' Method 2 has its own type list, followed by the same envelope mapping as
                    ' methods 0 and 1.
                    Case 2
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_Speicherart
                            Case 6
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_7)
                            Case 7
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_8)
                            Case 8
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_9)
                            Case 9
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_10)
                            Case 10
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_11)
                            Case 11
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_12)
                            Case 12
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherart_13)
                        End Select
                        ' The envelope codes mean the same as in methods 0 and 1: 0 outside, 1
                        ' inside, anything else adds nothing.
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_thermischer_huelle
                            Case 0
                                Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle)
                            Case 1
                                Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle)
                        End Select
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_Speicherart
                            Case 5
                                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_Nachheizung
                                    Case 0
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Nachheizung) & " " & MySprache(My.Settings.Beschriftung_Nachheizung_1)
                                    Case 1
                                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Nachheizung) & " " & MySprache(My.Settings.Beschriftung_Nachheizung_2)
                                End Select
                        End Select
                    ' Method 3 sets an empty summary explicitly, so the storage text is empty for
                    ' it even before the presence check below.
                    Case 3
                        Beschreibung = ""


                End Select
                'Nachheizung fehlt bzw. Speicher vorhanden Bild
                If VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_kein_Speicher Then
                    ' When q_tw_s_kein_Speicher is True, the layout gets vorhanden = True and the
                    ' summary built above is kept.
                    .Variables.Add("Warmwasser.Speicherung.vorhanden", True)
                Else
                    .Variables.Add("Warmwasser.Speicherung.vorhanden", False)
                    ' When the flag is False, vorhanden is False and the summary is blanked, so no
                    ' storage text prints in that case whatever the method.
                    Beschreibung = ""
                End If
                ' Registers the storage summary after the presence check has had the chance to
                ' clear it.
                .Variables.Add("Warmwasser.Speicherung.Beschreibung", Beschreibung)
                Beschreibung = ""
                'Details Speicherung
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_s_verfahren
                    Case 1
                        Beschreibung = ""
                        With VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer)

                            x = 0
                            y = 0
                            ' The header is written if any of the three check flags is set, or if
                            ' the pump power field itself equals -1. The pump line below uses the
                            ' same -1 test.
                            If .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust Or .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil Or .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil Or .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe = -1 Then
                                If x > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                ' The record's own Detailwert_Bezeichnung is used as the heading
                                ' as stored, not localized. An empty name still leaves ": " at the
                                ' start.
                                Beschreibung = Beschreibung & .q_tw_s_Detailwert_Bezeichnung & ": "
                                x += 1
                                ' Raising y together with x is what sends each value after the
                                ' header onto a new line, instead of following it after ", " as in
                                ' the other sections.
                                y += 1
                            End If
                            If .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                ' The standby heat loss prints with " kWh/d". Like every value
                                ' here it comes from CType to String, so the number format follows
                                ' the current culture.
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Bereitschaftswaermeverlust) & " = " & CType(.q_tw_s_Detailwert_Bereitschaftswaermeverlust, String) & " kWh/d"
                                y += 1
                            End If
                            If .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherinhalt_Hauptteil) & " = " & CType(.q_tw_s_Detailwert_Speicherinhalt_Hauptteil, String) & " l"
                                y += 1
                            End If
                            If .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Speicherinhalt_Solarteil) & " = " & CType(.q_tw_s_Detailwert_Speicherinhalt_Solarteil, String) & " l"
                                y += 1
                            End If
                            ' This line prints when the pump power field holds -1, and the printed
                            ' value is that same field.
                            If .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe = -1 Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Nennleistungsaufnahme_Pumpe) & " = " & CType(.q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe, String) & " W"
                                y += 1
                            End If
                        End With
                    ' For every method other than 1 the storage detail text is empty.
                    Case Else
                        Beschreibung = ""
                End Select
                ' Registers the storage details, which are separated by carriage returns only.
                .Variables.Add("Warmwasser.Speicherung.Detailbeschreibung", Beschreibung)
                'Erzeugung
                Beschreibung = ""
                ' Generation uses the same method-code mapping as distribution and storage. Codes
                ' 0 to 3 give a label and a number, and any other code adds neither.
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_verfahren
                    Case 0
                        .Variables.Add("Warmwasser.Erzeugung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
                        .Variables.Add("Warmwasser.Erzeugung.Berechnungsart", 0)
                    Case 1
                        .Variables.Add("Warmwasser.Erzeugung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
                        .Variables.Add("Warmwasser.Erzeugung.Berechnungsart", 1)
                    Case 2
                        .Variables.Add("Warmwasser.Erzeugung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
                        .Variables.Add("Warmwasser.Erzeugung.Berechnungsart", 2)
                    Case 3
                        .Variables.Add("Warmwasser.Erzeugung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
                        .Variables.Add("Warmwasser.Erzeugung.Berechnungsart", 3)
                End Select
                ' The generation summary has up to three lines, one per generator. Methods 0 and 1
                ' read generator 1 from one set of codes, and method 2 from another. Method 3 and
                ' unknown codes give an empty summary. Generator 2 and 3 lines always follow, each
                ' starting with vbCr.
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_verfahren
                    Case 0, 1
                        ' The generator 1 code picks the Erzeugertyp_4701 label with the same
                        ' number as the code. For example, code 18 gives Erzeugertyp_4701_18 and
                        ' code 25 gives Erzeugertyp_4701_25. The cases are listed out of numeric
                        ' order, so check by number when adding one. A code not listed adds no
                        ' "Erzeuger 1:" part, and the energy-carrier part below then begins the
                        ' text with ", ".
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Erzeuger_1
                            Case 0
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_0)  'Brennwertkessel
                            Case 1
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_1)  'Niedertemperaturkessel
                            Case 2
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_2)  'Standardkessel
                            Case 18
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_18)  'Standardkessel, Bestand, bis 1994
                            Case 3
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_3)  'Elektrodirektheizung
                            Case 25
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_25)  'Elektrospeicher, < 0,5 kW
                            Case 4
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_4)  'Durchlauferhitzer
                            Case 26
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_26)  'Durchlauferhitzer < 20 kW
                            Case 5
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_5)  'Stückholzkessel
                            Case 6
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_6)  'Pelletkessel
                            Case 7
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_7)  'Hackschnitzelkessel
                            Case 8
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_8)  'Fernwärme
                            Case 9
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_9)  'Wärmepumpe, Wärmequelle Außenluft
                            Case 10
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_10)  'Wärmepumpe, Wärmequelle Erdreich
                            Case 11
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_11) 'Wärmepumpe, Wärmequelle  Wasser
                            Case 12
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_12) 'Wärmepumpe, Wärmequelle  Abwasser
                            Case 13
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_13) 'thermische Solaranlage, Flachkollektoren, Schwimmbadabsorber
                            Case 14
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_14) 'thermische Solaranlage, Flachkollektoren, Betondachstein etc.
                            Case 15
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_15) 'thermische Solaranlage, Flachkollektoren, Wärmeverteilleitung Wasser
                            Case 16
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_16) 'thermische Solaranlage, Vakuumröhrenkollektoren, Bauweise mit Direktdurchströmung
                            Case 17
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_17) 'thermische Solaranlage, Vakuumröhrenkollektoren, Bauweise mit Wärmerohr, Heatpi
                            Case 19
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_19)  'elektrische Solarstromanlage
                            Case 22
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_22)  'Blockheizkraftwerk, Otto, Gas
                            Case 23
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_23)  'Blockheizkraftwerk, Diesel
                            Case 24
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_24)  'Brennstoffzelle erdgasbetrieben
                        End Select
                        ' The energy carrier name comes from the VB_Konstante.Primaerenergiefaktor
                        ' table at index q_tw_g_Energietraeger_1. It is appended whenever method 0
                        ' or 1 applies, even if the generator code matched no case. An index
                        ' outside the table throws, and the outer Catch then skips all remaining
                        ' variables, including the images.
                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Energietraeger) & ": " & VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Energietraeger_1).Name
                        ' Generator 2 always gets its own line. Code 0 prints the "none" label.
                        ' Code 1 prints the solar label and the collector area from the results
                        ' with two decimals and a superscript-two unit, for example
                        ' "(Kollektorfläche > 4.50 m²)". The word Kollektorfläche is a fixed
                        ' string that MySprache does not translate. Other codes add nothing.
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Erzeuger_2
                            Case 0
                                Beschreibung = Beschreibung & vbCr & MySprache(My.Settings.Beschriftung_Erzeuger) & " 2: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner)
                            Case 1
                                Beschreibung = Beschreibung & vbCr & MySprache(My.Settings.Beschriftung_Erzeuger) & " 2: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Solar) & " (Kollektorfläche > " & FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Anlagennummer).q_tw_g_Erz_2_Kollektorflaeche, 2) & " m" & Chr(178) & ")"
                        End Select
                        ' Generator 3 is either "none" or the supplementary heater. Only for code
                        ' 1 is the second energy carrier index, q_tw_g_Energietraeger_3, looked
                        ' up, so it has to be a valid table index only in that case.
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Erzeuger_3
                            Case 0
                                Beschreibung = Beschreibung & vbCr & MySprache(My.Settings.Beschriftung_Erzeuger) & " 3: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner)
                            Case 1
                                Beschreibung = Beschreibung & vbCr & MySprache(My.Settings.Beschriftung_Erzeuger) & " 3: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Zusatzheizung)
                                Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Energietraeger) & ": " & VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Energietraeger_3).Name
                        End Select
                    ' Method 2 repeats the whole generation summary with a different generator 1
                    ' code list. The generator 2 and 3 parts here match the method 0/1 branch line
                    ' for line, so a wording change must be made in both places.
                    Case 2
                        ' Method 2 accepts codes 30 to 73, then 78, 80 to 85, 90, 98 and 99, each
                        ' again mapped to the label with the same number. A method 0/1 code such
                        ' as 5 prints no generator 1 text under method 2.
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Erzeuger_1
                            Case 30
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_30)  'Wärmepumpe, erdreich monovalent
                            Case 31
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_31)  'Wärmepumpe, erdreich bivalent
                            Case 32
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_32)  'Wärmepumpe, Wasser monovalent
                            Case 33
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_33)  'Wärmepumpe, Wasser bivalent
                            Case 34
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_34)  'Wärmepumpe, Außenluft monovalent
                            Case 35
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_35)  'Wärmepumpe, Außenluft bivalent
                            Case 36
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_36)  'Schornsteinfeger
                            Case 37
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_37)  'Solare Warmwasserbereitung
                            Case 38
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_38)  'Bestand Verteilsysteme
                            Case 39
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_39)  'Sanierung Verteilung durch oberste Geschossdecke
                            Case 40
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_40)  'Vorbescheid
                            Case 41
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_41)  'TWW Beispiel
                            Case 42
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_42)  'Wärme TWW aus RW
                            Case 43
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_43)  'Erzeugung TWW
                            Case 44
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_44)  'Bedarf Zirkulation
                            Case 45
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_45)  'Bedarf Zirkulation NL
                            Case 46
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_46)  'Wärme Zirkulation
                            Case 47
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_47)  'Wärme Zirkulation nl
                            Case 48
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_48)  'Systemnutzungsgrad
                            Case 49
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_49)  'Bedarf Speicher extern
                            Case 50
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_50)  'Speicherung extern
                            Case 51
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_51)  'Speicherverluste
                            Case 52
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_52)  'Solar-Speicher
                            Case 53
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_53)  'Speicherung TWW Gas
                            Case 54
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_54)  'Speicherung TWW Dampf
                            Case 55
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_55)  '5.6 gesamter Aufwand
                            Case 56
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_56)  'Energievektor
                            Case 57
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_57)  'AwEv
                            Case 58
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_58)  'Primärenergiebedarf 5.6 EnEV 2009
                            Case 59
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_59)  'Awencga
                            Case 60
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_60)  'Mindestbedarf
                            Case 61
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_61)  'Rückdämmung
                            Case 62
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_62)  'Verteilverluste außerhalb der thermischen Gebäudehülle
                            Case 63
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_63)  'Verteilverluste im unbeheizten Keller
                            Case 64
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_64)  'Beheiztes Gebäude mono-/bivalent
                            Case 65
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_65)  'Beheiztes Gebäude mit Zentralheizung und dezentralen Warmwasserbereitern/Durchlauferhitzern
                            Case 66
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_66)  'Anteil Heizkörper Warmwasserbedarf
                            Case 67
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_67)  'Speicherung TWW extern
                            Case 68
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_68)  'Speicherung TWW in thermischer Gebäudehülle
                            Case 69
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_69)  'Speicherung TWW Gas ohne Wirkungsgrad
                            Case 70
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_70)  'Speicherverluste
                            Case 71
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_71)  'Verteilung über Stich- und Strangleitung
                            Case 72
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_72)  'TWW Durchlauf durch Heizwasser
                            Case 73
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_73)  'Erzeugung TWW durch Heizwasser
                            Case 78
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_78)  'Solar mit Heizwasser
                            Case 80
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_80)  'neuer Abschnitt 8.2.4
                            Case 81
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_81)  'Awencga
                            Case 82
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_82)  'Mindestbedarf
                            Case 83
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_83)  'Rückdämmung
                            Case 84
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_84)  'OG Verteilleitungen
                            Case 85
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_85)  'Primärenergiefaktor >nichterneuerbare< erforderlich
                            Case 90
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_90)  'nichterneuerbare Biomasse BEG
                            Case 98
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_98)  'PVT-Anlage (Photovoltaik-Laminatheizkörper) BEG
                            Case 99
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_99)  'Holz-Hybridheizung
                        End Select

                        ' This is the same energy-carrier lookup as for methods 0 and 1, with the
                        ' same index rule and the same effect on failure.
                        Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Energietraeger) & ": " & VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Energietraeger_1).Name
                        ' Generator 2 for method 2 reads the same collector-area result, with two
                        ' decimals, as the other branch.
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Erzeuger_2
                            Case 0
                                Beschreibung = Beschreibung & vbCr & MySprache(My.Settings.Beschriftung_Erzeuger) & " 2: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner)
                            Case 1
                                Beschreibung = Beschreibung & vbCr & MySprache(My.Settings.Beschriftung_Erzeuger) & " 2: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Solar) & " (Kollektorfläche > " & FormatNumber(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Anlagennummer).q_tw_g_Erz_2_Kollektorflaeche, 2) & " m" & Chr(178) & ")"
                        End Select
                        ' Generator 3 for method 2 uses the same rule: the third energy carrier is
                        ' looked up only for code 1.
                        Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Erzeuger_3
                            Case 0
                                Beschreibung = Beschreibung & vbCr & MySprache(My.Settings.Beschriftung_Erzeuger) & " 3: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner)
                            Case 1
                                Beschreibung = Beschreibung & vbCr & MySprache(My.Settings.Beschriftung_Erzeuger) & " 3: " & MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Zusatzheizung)
                                Beschreibung = Beschreibung & ", " & MySprache(My.Settings.Beschriftung_Energietraeger) & ": " & VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_Energietraeger_3).Name
                        End Select

                End Select
                ' Registers the generation summary, which is empty for method 3 or for method
                ' codes outside 0 to 2.
                .Variables.Add("Warmwasser.Erzeugung.Beschreibung", Beschreibung)
                'Details Erzeugung
                Beschreibung = ""
                ' Generation details exist only for method 1. Each generator gets a header line,
                ' "Erzeuger n: name", ending in a carriage return. Its values follow on the next
                ' line, separated by ", ". For example, a rated output of 24 and a boiler
                ' efficiency of 0.92 give the header, then "…Nennwaermeleistung = 24 kW,
                ' …Kesselwirkungsgrad = 0.92".
                Select Case VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer).q_tw_g_verfahren
                    Case 1
                        Beschreibung = ""
                        With VB_Allgemein.Wohnbau.Warmwasser(Anlagennummer)
                            x = 0
                            y = 0
                            ' The header for generator 1 is written when any of its eight check
                            ' flags is set. Its name comes from the record as stored.
                            If .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust Or .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur Or .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad Or .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl Or .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme Or .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung Or .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad Or .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl Then
                                ' Here x was just reset, so this is false for generator 1. The
                                ' same guard on later generators puts a carriage return before
                                ' their headers.
                                If x > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                ' The trailing vbCr puts the values on the line after the header.
                                ' Since y is still zero, the first value follows without a comma.
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1: " & .q_tw_g_Erz_1_Detailwert_Bezeichnung & vbCr
                                x += 1
                            End If
                            ' Values print in a fixed order, not the order of the header
                            ' condition: rated output, boiler efficiency, standby loss, power
                            ' input, Jahresarbeitszahl, generator efficiency, Leistungszahl, then
                            ' cold water temperature.
                            If .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' Rated heat output and, below, boiler power input both print with
                                ' " kW"; the efficiency values have no unit.
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Kessel_Nennwaermeleistung) & " = " & CType(.q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung, String) & " kW"
                                y += 1
                            End If
                            If .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Kesselwirkungsgrad) & " = " & CType(.q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad, String)
                                y += 1
                            End If
                            If .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' The standby loss uses the Bereitschaftswaermeverlust_70 label
                                ' and prints without a unit, unlike the storage standby loss,
                                ' which prints with " kWh/d".
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Bereitschaftswaermeverlust_70) & " = " & CType(.q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust, String)
                                y += 1
                            End If
                            If .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Kesselleistungsaufnahme) & " = " & CType(.q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme, String) & " kW"
                                y += 1
                            End If
                            If .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Jahresarbeitszahl) & " = " & CType(.q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl, String)
                                y += 1
                            End If
                            If .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Jahresarbeitszahl) & " = " & CType(.q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad, String) & " %"
                                y += 1
                            End If
                            If .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Leistungszahl) & " = " & CType(.q_tw_g_Erz_1_Detailwert_Leistungszahl, String)
                                y += 1
                            End If
                            If .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' The cold water temperature is the last generator 1 value and
                                ' uses the " °C" unit built with Chr(176).
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Bezugswassertemperatur) & " = " & CType(.q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur, String) & " " & Chr(176) & "C"
                                y += 1
                            End If
                            ' Resets y for generator 2 while x keeps counting, so a generator 2
                            ' header is preceded by a carriage return when a generator 1 header
                            ' exists.
                            y = 0
                            ' The generator 2 header depends on six check flags. It carries the
                            ' record's generator 2 name and ends in vbCr, like generator 1.
                            If .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50 Or .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1 Or .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2 Or .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor Or .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge Or .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet Then
                                If x > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 2: " & .q_tw_g_Erz_2_Detailwert_Bezeichnung & vbCr
                                x += 1
                            End If
                            If .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche Then
                                If y > 0 Then
                                End If
                            End If
                            ' Generator 2 values print in the order pipe length, conversion
                            ' factor, k1, k2, heat capacity, then the incidence-angle value.
                            If .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Rohrlaenge) & " = " & CType(.q_tw_g_Erz_2_Detailwert_Rohrlaenge, String) & " m"
                                y += 1
                            End If
                            If .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Konversionsfaktor) & " = " & CType(.q_tw_g_Erz_2_Detailwert_Konversionsfaktor, String)
                                y += 1
                            End If
                            If .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1 Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' Chr(178) is the superscript two, so k1 and k2 read " W/m²K".
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Koeffizient_k1) & " = " & CType(.q_tw_g_Erz_2_Detailwert_Koeffizient_k1, String) & " W/m" & Chr(178) & "K"
                                y += 1
                            End If
                            If .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2 Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Koeffizient_k2) & " = " & CType(.q_tw_g_Erz_2_Detailwert_Koeffizient_k2, String) & " W/m" & Chr(178) & "K"
                                y += 1
                            End If
                            If .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' The heat capacity prints with " kJ/m²K", built with the same
                                ' superscript two.
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Waermekapazitaet) & " = " & CType(.q_tw_g_Erz_2_Detailwert_Waermekapazitaet, String) & " kJ/m" & Chr(178) & "K"
                                y += 1
                            End If
                            If .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50 Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Einstrahlk_IAM_50) & " = " & CType(.q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50, String)
                                y += 1
                            End If
                            ' Resets y for generator 3. Its header has no name from the record,
                            ' only "Erzeuger 3:" and a carriage return.
                            y = 0
                            ' A single flag, Deckungsanteil, both writes the generator 3 header
                            ' and, in the next test, prints the coverage share, so the two always
                            ' appear together.
                            If .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil Then
                                If x > 0 Then
                                    Beschreibung = Beschreibung & vbCr
                                End If
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erzeuger) & " 3:" & vbCr
                                x += 1
                            End If
                            If .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil Then
                                If y > 0 Then
                                    Beschreibung = Beschreibung & ", "
                                End If
                                ' The coverage share prints as a bare number with no unit or
                                ' percent sign.
                                Beschreibung = Beschreibung & MySprache(My.Settings.Beschriftung_Erz_Anteil_Zusatzheizung) & " = " & CType(.q_tw_g_Erz_3_Detailwert_Deckungsanteil, String)
                                y += 1
                            End If
                        End With

                    ' For every method other than 1 the generation detail text is empty.
                    Case Else
                        Beschreibung = ""
                End Select
                ' Registers the generation details. With all three generators shown, the text has
                ' six lines, since each header and each value line is separated by vbCr.
                .Variables.Add("Warmwasser.Erzeugung.Detailbeschreibung", Beschreibung)

                'Referenzanlage 4701
                If VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 0 And VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then
                    ' When Energiegesetz is 0 and Gebaeudetyp is 3, the reference text is a fixed
                    ' German sentence that MySprache does not translate. VB's And evaluates both
                    ' comparisons.
                    .Variables.Add("Warmwasser.Referenzgebaeude", "Die Referenzanlage entspricht der Anlage im Projekt.")
                Else
                    ' In every other case the Boolean Warmwasserbereitung_Strom chooses the text:
                    ' False gives Referenzgebaeude_Warmwasser_4108_1 and True gives _4108_2.
                    Select Case VB_Allgemein.Wohnbau.Warmwasserbereitung_Strom
                        Case False
                            .Variables.Add("Warmwasser.Referenzgebaeude", MySprache(My.Settings.Beschriftung_Referenzgebaeude_Warmwasser_4108_1))
                        Case True
                            .Variables.Add("Warmwasser.Referenzgebaeude", MySprache(My.Settings.Beschriftung_Referenzgebaeude_Warmwasser_4108_2))
                    End Select
                End If
                '-------------



                ' Bild
                .Variables.Add("Warmwasser.Bilder.Uebersicht", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Warmwasser_Grafik_4701_" & CType(VB_Version.Bildnummer, String) & ".png"))
                ' The project form-sheet image is loaded from the temp folder under DatenPfadTemp,
                ' with the picture number raised at the start. For example, number 5 reads
                ' Anlage_Warmwasser_Projekt_5.Png. The overview image just above is loaded the
                ' same way from Anlage_Warmwasser_Grafik_4701_ plus the number.
                .Variables.Add("Warmwasser.Bilder.Formblatt", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Warmwasser_Projekt_" & CType(VB_Version.Bildnummer, String) & ".Png"))
                ' The reference form-sheet image uses the same number, so it must have been
                ' written by the reference image call at the start of this same run.
                .Variables.Add("Warmwasser.Bilder.Formblatt_Referenz", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Anlage_Warmwasser_Referenz_" & CType(VB_Version.Bildnummer, String) & ".Png"))

            End With
        Catch ex As Exception
            ' The message shows the exception text and its stack trace in one modal box. Execution
            ' then continues after the Try, so the method returns as if it had succeeded, with
            ' only the variables added before the failure registered.
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub


End Class
