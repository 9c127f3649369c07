' Runs residential validation cases and exports their results to INI files. For each case it calls
' the general, component and system setup routines, sets VB_Anzahl_Iteration, runs
' Alles_Berechnen, and then hands a case label to a year routine. That routine reads the shared
' result variables, so it must run after the calculation. The year routine picks
' reference-building or actual-building results by label and passes them to Wiki_INI_WB_speichern.
' Wiki_INI_WB_speichern writes each structure into its own section by reflection. The batch
' routine covers a fixed grid of cases, while the single routine runs one case and also saves a
' project file.
Option Explicit On

Imports Infragistics.Win

Partial Module Modul_WIKI_INI_erstellen

    Public Sub Wiki_INI_WB_ALLE_erstellen()

        Try

            '1 -> Norm
            Dim Welche_Norm(1) As Integer
            ' Index 0 holds 2018 and index 1 holds 2026. The norm loop below visits only index 1,
            ' so the batch writes 2026 files only.
            Welche_Norm = {2018, 2026}

            '2 -> Welches_Gebaeude
            Dim Welches_Gebaeude() As String = {"EFH", "MFH"}

            '3 -> Welcher_Bauteilaufbau
            Dim Welcher_Bauteilaufbau() As String = {"REF"}

            '4 -> Welche_Variante
            Dim Welche_Variante() As String = {"xx", "Typ1", "Typ2", "Typ3", "Typ4", "Typ5", "Typ6", "Typ7", "Typ8", "Typ9", "Typ10", "Typ11", "Typ12", "Typ13", "Typ14", "Typ15", "Typ16", "Typ17", "Typ18", "Typ19", "Typ20", "Typ21", "Typ22", "Typ23"}

            '1 -> Norm
            For Norm_Zaehler As Integer = 1 To 1

                '2 -> Welches_Gebaeude
                For Gebaeude_Zaehler As Integer = 0 To 1

                    '3 -> Welcher_Bauteilaufbau
                    For Bauteilaufbau_Zaehler As Integer = 0 To 0

                        '4 -> Welche_Variante
                        For Variante_Zaehler As Integer = 1 To 13


                            ' Variant index 0, xx, is never visited because the loop runs 1 to 13
                            ' (Typ1 to Typ13). With two buildings and one construction that gives
                            ' 26 cases. The three setup calls come first so the calculation works
                            ' on the new case.
                            Wiki_INI_WB_Allgemein_erstellen(Welche_Norm(Norm_Zaehler), Welches_Gebaeude(Gebaeude_Zaehler), Welcher_Bauteilaufbau(Bauteilaufbau_Zaehler), Welche_Variante(Variante_Zaehler))

                            Wiki_INI_WB_Bauteile_erstellen(Welches_Gebaeude(Gebaeude_Zaehler), Welcher_Bauteilaufbau(Bauteilaufbau_Zaehler), Welche_Variante(Variante_Zaehler))

                            Wiki_INI_WB_Anlage_erstellen(Welches_Gebaeude(Gebaeude_Zaehler), Welcher_Bauteilaufbau(Bauteilaufbau_Zaehler), Welche_Variante(Variante_Zaehler))

                            ' Typ1 to Typ5 get 0 and every other variant gets 10; for example,
                            ' Typ6 falls to Case Else. The value is set before Alles_Berechnen
                            ' runs for the case.
                            Select Case Welche_Variante(Variante_Zaehler)
                                Case "Typ1", "Typ2", "Typ3", "Typ4", "Typ5"
                                    VB_Anzahl_Iteration = 0
                                Case Else
                                    VB_Anzahl_Iteration = 10
                            End Select
                            Alles_Berechnen()

                            Select Case Welche_Norm(Norm_Zaehler)


                                Case 2018
                                    ' The label puts the year between building and construction:
                                    ' EFH, 2026, REF and Typ9 give EFH2026-REF-Typ9. This is the
                                    ' exact form the year routines compare against to choose
                                    ' reference-building results.
                                    Wiki_INI_WB_2018_erstellen(Welches_Gebaeude(Gebaeude_Zaehler) & "2018" & "-" & Welcher_Bauteilaufbau(Bauteilaufbau_Zaehler) & "-" & Welche_Variante(Variante_Zaehler))
                                Case 2026
                                    Wiki_INI_WB_2026_erstellen(Welches_Gebaeude(Gebaeude_Zaehler) & "2026" & "-" & Welcher_Bauteilaufbau(Bauteilaufbau_Zaehler) & "-" & Welche_Variante(Variante_Zaehler))

                            End Select

                        Next

                    Next

                Next

            Next


            ' Reached only when every case has run. An exception escaping a setup or calculation
            ' call ends the whole batch at the Catch. The year routines catch their own errors, so
            ' a failing export does not stop the loop.
            MsgBox("Alle Berechnungen sind fertig")




        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Runs one case with the same steps as the batch, but takes the year as a parameter. For 2018
    ''' or 2026 it also saves the project with Daten_Speichern_Neu. Any other year still runs the
    ''' setup and calculation but writes neither file.
    ''' </summary>
    Public Sub Wiki_INI_WB_EINZEL_erstellen(Welche_Norm As Integer, Welches_Gebaeude As String,
                                            Welcher_Bauteilaufbau As String, Welche_Variante As String)

        Try

            Wiki_INI_WB_Allgemein_erstellen(Welche_Norm, Welches_Gebaeude, Welcher_Bauteilaufbau, Welche_Variante)

            Wiki_INI_WB_Bauteile_erstellen(Welches_Gebaeude, Welcher_Bauteilaufbau, Welche_Variante)

            Wiki_INI_WB_Anlage_erstellen(Welches_Gebaeude, Welcher_Bauteilaufbau, Welche_Variante)

            Select Case Welche_Variante
                Case "Typ1", "Typ2", "Typ3", "Typ4", "Typ5"
                    VB_Anzahl_Iteration = 0
                Case Else
                    VB_Anzahl_Iteration = 10
            End Select
            Alles_Berechnen()


            Select Case Welche_Norm
                Case 2018
                    Wiki_INI_WB_2018_erstellen(Welches_Gebaeude & "2018" & "-" & Welcher_Bauteilaufbau & "-" & Welche_Variante)

                    Dim Pfad As String
                    Dim Namen As String

                    ' The project file name is Validierung_ plus the case label plus .WB1, for
                    ' example Validierung_MFH2018-REF-Typ3.WB1.
                    Pfad = "C:\Users\Benutzer\Desktop\Fachkommision\Forschung Validierung 2026\GEG-PRO X4 Dateien\Projekte2026\"
                    Namen = "Validierung_"

                    Daten_Speichern_Neu(Pfad & Namen & Welches_Gebaeude & "2018" & "-" & Welcher_Bauteilaufbau & "-" & Welche_Variante & ".WB1")
                Case 2026
                    Wiki_INI_WB_2026_erstellen(Welches_Gebaeude & "2026" & "-" & Welcher_Bauteilaufbau & "-" & Welche_Variante)

                    ' Pfad and Namen can be declared again here because each Case block is its own
                    ' scope.
                    Dim Pfad As String
                    Dim Namen As String

                    Pfad = "C:\Users\Benutzer\Desktop\Fachkommision\Forschung Validierung 2026\GEG-PRO X4 Dateien\Projekte2026\"
                    Namen = "Validierung_"

                    Daten_Speichern_Neu(Pfad & Namen & Welches_Gebaeude & "2026" & "-" & Welcher_Bauteilaufbau & "-" & Welche_Variante & ".WB1")

            End Select

        Catch ex As Exception
            ' Unlike the batch routine, this one shows the stack trace with the message.
            MsgBox(ex.Message & " / " & ex.StackTrace)

        End Try

    End Sub

    Public Sub Wiki_INI_WB_2026_erstellen(Bezeichnung As String)

        Try

            ' Only the Typ9 labels of either building export the reference-building data, with
            ' Referenzgebaeude set to True. All other labels export the building's own results.
            ' The match succeeds only for the exact label form the callers build.
            Select Case Bezeichnung
                Case "EFH2026-REF-Typ9", "MFH2026-REF-Typ9"
                    ' Index 1 is the system that Wiki_INI_WB_Anlage_erstellen resets and names for
                    ' the case.
                    Wiki_INI_WB_speichern(Bezeichnung, VB_Wohnbau_18599_Referenzgebaeude,
                                    VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0),
                                    VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0),
                                    VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1),
                                    VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1), 2026, True)

                Case Else
                    Wiki_INI_WB_speichern(Bezeichnung, VB_Wohnbau_18599,
                                    VB_Zonen_Ergebnisse_Heizung(1, 0),
                                    VB_Zonen_Ergebnisse_Warmwasser(1, 0),
                                    VB_Zonen_Ergebnisse_Wohnungslueftung(1),
                                    VB_Zonen_Ergebnisse_Klima(1), 2026, False)

            End Select

        Catch ex As Exception
            MsgBox(ex.Message & " / " & ex.StackTrace)

        End Try

    End Sub

    Public Sub Wiki_INI_WB_2018_erstellen(Bezeichnung As String)

        Try

            ' Makes the same choice as the 2026 routine, with 2018 in the labels and in the Norm
            ' key.
            Select Case Bezeichnung
                Case "EFH2018-REF-Typ9", "MFH2018-REF-Typ9"
                    Wiki_INI_WB_speichern(Bezeichnung, VB_Wohnbau_18599_Referenzgebaeude,
                                    VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0),
                                    VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0),
                                    VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1),
                                    VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1), 2018, True)

                Case Else
                    Wiki_INI_WB_speichern(Bezeichnung, VB_Wohnbau_18599,
                                    VB_Zonen_Ergebnisse_Heizung(1, 0),
                                    VB_Zonen_Ergebnisse_Warmwasser(1, 0),
                                    VB_Zonen_Ergebnisse_Wohnungslueftung(1),
                                    VB_Zonen_Ergebnisse_Klima(1), 2018, False)

            End Select

        Catch ex As Exception
            MsgBox(ex.Message & " / " & ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Sets up system 1 of each kind that the presets point at (Heizung_Nr(0), Warmwasser_Nr(0),
    ''' Wohnungslueftung_Nr and Klima_Nr = 1): reset to its defaults and named after the case.
    ''' </summary>
    Private Sub Wiki_INI_WB_Anlage_erstellen(ByVal Welches_Gebaeude As String, ByVal Welcher_Bauteilaufbau As String, ByVal Welche_Variante As String)
        ' This name carries no year, for example EFH-REF-Typ9, unlike the label used for the INI
        ' file.
        Dim Bezeichnung As String = Welches_Gebaeude & "-" & Welcher_Bauteilaufbau & "-" & Welche_Variante
        Variablen_Anlage_Heizung_Neu(1, 1)
        Variablen_Anlage_Warmwasser_Neu(1, 1)
        Variablen_Anlage_Wohnungslueftung_Neu(1, 1)
        Variablen_Anlage_Klima_Neu(1, 1)
        VB_Heizung(1).Bezeichnung = Bezeichnung
        VB_Warmwasser(1).Bezeichnung = Bezeichnung
        VB_Wohnungslueftung(1).Bezeichnung = Bezeichnung
        VB_Klima(1).Bezeichnung = Bezeichnung
    End Sub

    ''' <summary>
    ''' Writes one case to Bezeichnung.ini beside the program: the edition and whether the reference
    ''' building is meant, then the building's values and the annual results of its heating, hot
    ''' water, ventilation and cooling, one section each. An older file of that name is replaced.
    ''' </summary>
    Private Sub Wiki_INI_WB_speichern(ByVal Bezeichnung As String, ByRef Gebaeude As VarZonen, ByRef Heizung As VarHeizungErgebnisse,
                                      ByRef Warmwasser As VarWarmwasserErgebnisse, ByRef Wohnungslueftung As VarWohnungslueftungErgebnisse,
                                      ByRef Klima As VarKlimaErgebnisse, ByVal Welche_Norm As Integer, ByVal Referenzgebaeude As Boolean)
        ' Files go to the program's own folder. Each run of the same label therefore targets the
        ' same file, for example EFH2026-REF-Typ9.ini.
        Dim Datei As String = My.Application.Info.DirectoryPath & "\" & Bezeichnung & ".ini"
        If IO.File.Exists(Datei) Then IO.File.Delete(Datei)
        Dim INI As New Modul_INI(Datei)
        INI.Write("Allgemein", "Bezeichnung", Bezeichnung)
        INI.Write("Allgemein", "Norm", Welche_Norm)
        INI.Write("Allgemein", "Referenzgebaeude", Referenzgebaeude)
        Wiki_INI_WB_Werte_speichern(INI, "Gebaeude", Gebaeude)
        Wiki_INI_WB_Werte_speichern(INI, "Heizung", Heizung)
        Wiki_INI_WB_Werte_speichern(INI, "Warmwasser", Warmwasser)
        Wiki_INI_WB_Werte_speichern(INI, "Wohnungslueftung", Wohnungslueftung)
        Wiki_INI_WB_Werte_speichern(INI, "Klima", Klima)
    End Sub

    ''' <summary>
    ''' One key per number of the structure; a monthly result gives its annual value (Jahr).
    ''' </summary>
    Private Sub Wiki_INI_WB_Werte_speichern(ByVal INI As Modul_INI, ByVal Abschnitt As String, ByVal Werte As Object)
        ' GetFields returns only public fields, static ones included. The order is not guaranteed
        ' by .NET, so the key order within a section can vary between runs.
        For Each Feld As Reflection.FieldInfo In Werte.GetType.GetFields
            Dim Wert As Object = Feld.GetValue(Werte)
            ' This check comes before the numeric ones, so a result structure writes only its
            ' annual value. Strings, booleans, arrays, Long, Decimal and any other field types are
            ' skipped and get no key.
            If TypeOf Wert Is VarErgebnisse Then
                INI.Write(Abschnitt, Feld.Name, CType(Wert, VarErgebnisse).Jahr)
            ElseIf TypeOf Wert Is Single OrElse TypeOf Wert Is Double OrElse TypeOf Wert Is Integer Then
                ' A number is written under the field's own name, so an Integer field holding 12
                ' becomes that key with 12 in the given section.
                INI.Write(Abschnitt, Feld.Name, Wert)
            End If
        Next
    End Sub

End Module
