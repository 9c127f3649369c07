' Fills the report variables for one heating system, chosen by its index into
' VB_Allgemein.Wohnbau.Heizung, so that a printed form can show it. The routine first raises the
' shared counter VB_Version.Bildnummer and passes it to three picture routines. At the end it
' loads three PNG files from the temp folder whose names carry that same number, so the two steps
' must stay in this order within one call. In between, each of the four stages (transfer,
' distribution, storage, generation) gets a method code with its text, a comma-joined summary
' built from MySprache labels and, for method 1, a list of the entered values.
Imports Start.Form_Projekt_WB
Imports System.Math
Imports Start.Modul_Allgemein_Berechnung_Formeln
Imports Start.Bibliothek_Farben
Imports Start.Modul_Berechnung_Zeitraum
Imports Start.Modul_Berechnung_Datum
Imports Start.Modul_Sprache
Imports Start.Form_Raum
Imports Start.Modul_Karte
Imports Start.Modul_Allgemein_Translation
Imports Start.Form_Projekt_WB_Integral
Imports Start.Modul_Datenaustausch
Imports Start.Klasse_Schnittstelle_Innovation_Datenaustausch
Imports Control = System.Windows.Forms.Control
Imports VB = Microsoft.VisualBasic

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "1) Listlabel Formular füllen"

#Region "Anlagentechnik"

#Region "Heizung"

    ''' <summary>
    ''' Anlagennummer must be a valid index into VB_Allgemein.Wohnbau.Heizung. Every block reads
    ''' that entry again instead of keeping a local reference, so all blocks see the same data only
    ''' as long as nothing changes it during the call. The method adds entries to
    ''' ListLabel_SE.Variables and returns nothing. Each call raises Bildnummer once, so calling it
    ''' for two systems gives them different picture numbers.
    ''' </summary>
    Private Sub ListLabel_Heizung_anmelden(ByVal Anlagennummer As Integer)

        ' z counts the groups already written into the current detail text, so every group after
        ' the first begins on a new line (vbCr). It is shared by all detail sections, and each of
        ' them resets it to 0 before use.
        Dim z As Integer = 0
        ' s counts the values already written inside the current group, so ", " goes only between
        ' values and never before the first one. It is reset at the start of each group. In the
        ' storage section the header also raises it, which puts every storage value on its own
        ' line instead.
        Dim s As Integer = 0

        '###########################################################################
        'Gliederung Projekt
        'Bilder Gliederung
        VB_Version.Bildnummer += 1
        ' All three calls get the value that was just raised. For example, if Bildnummer was 4
        ' before this call, all three receive 5, and the three paths loaded at the end of the
        ' method contain 5 as well.
        Bild_Heizung_Uebersicht(Anlagennummer, VB_Version.Bildnummer)
        ' These calls sit before the Try. An exception raised by any of them reaches the caller
        ' instead of the message box below, and then no report variable is added for this system.
        Bild_Heizung_Projekt_speichern(Anlagennummer, VB_Version.Bildnummer)
        ' The reference picture routine runs for every system, whichever of the two reference
        ' texts is chosen further down.
        Bild_Heizung_Referenz_speichern(Anlagennummer, VB_Version.Bildnummer)

        ' From here on, every exception ends in the Catch. Variables added before the failing line
        ' stay in ListLabel_SE, and those after it are missing, so the report can come out partly
        ' filled.
        Try


            ' Every variable is keyed by a dotted name such as Heizung.Uebergabe.Beschreibung.
            ' Renaming a key changes what the report receives under that name. Inside this With
            ' block a leading dot means ListLabel_SE, except inside the nested With blocks further
            ' down.
            With ListLabel_SE
                'Bezeichnung
                .Variables.Add("Heizung.Bezeichnung", VB_Allgemein.Wohnbau.Heizung(Anlagennummer).Bezeichnung)

                'Verfahrensauswahl
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_ce_verfahren

                    ' Each stage publishes its method code twice: once as a number and once as
                    ' MySprache text. Code n uses the label
                    ' Beschriftung_4701_Berechnungsverfahren_(n+1), so 0 maps to _1 and 3 maps to
                    ' _4. A q_h_ce_verfahren outside 0 to 3 matches no case, so neither
                    ' Berechnungsart variable is added for the transfer stage.
                    Case 0 'Tabellenwerte
                        .Variables.Add("Heizung.Uebergabe.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
                        .Variables.Add("Heizung.Uebergabe.Berechnungsart", 0)
                    Case 1 'Detaillierter Nachweis
                        .Variables.Add("Heizung.Uebergabe.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
                        .Variables.Add("Heizung.Uebergabe.Berechnungsart", 1)
                    Case 2 'Rückführung
                        .Variables.Add("Heizung.Uebergabe.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
                        .Variables.Add("Heizung.Uebergabe.Berechnungsart", 2)
                    ' Within this stage, code 3 also clears the summary below. The same rule holds
                    ' for the other three stages, each tested on its own method code.
                    Case 3 'Anlagenkennwert
                        .Variables.Add("Heizung.Uebergabe.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
                        .Variables.Add("Heizung.Uebergabe.Berechnungsart", 3)

                End Select

                'Allgemeine Angaben Übergabe
                Dim _Uebergabe As String = ""
                ' The summary is built only for codes 0, 1 and 2. Code 3 sets it empty explicitly,
                ' and any other code leaves the initial empty string.
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_ce_verfahren 'Verfahrensauswahl

                    ' The parts are joined in a fixed order: system, control, placement, fan. Only
                    ' the first part has no leading comma. For example, system 0, control 2,
                    ' placement 1 and fan set gives "<free surfaces>, <control 2>, <inner wall>,
                    ' <fan>" in the chosen language.
                    Case 0, 1, 2
                        'Übergabesystem
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_ce_Uebergabesystem
                            ' Codes 0 to 3 pick the system label. Any other code leaves the text
                            ' empty. Because control, placement and fan test this same code, none
                            ' of them can match then, and the whole summary stays empty.
                            Case 0 'Freie Heizflächen
                                _Uebergabe += MySprache(My.Settings.Beschriftung_Freie_Heizflaeche)
                            Case 1 'Integrierte Heizflächen
                                _Uebergabe += MySprache(My.Settings.Beschriftung_Integrierte_Heizflaeche)
                            Case 2 'Elektroheizung
                                _Uebergabe += MySprache(My.Settings.Beschriftung_Elektroheizung)
                            ' Einzelfeuerstaette (3) is the only system code that gets no control,
                            ' placement or fan part. Its summary is just this one label.
                            Case 3 'Einzelfeuerstätte
                                _Uebergabe += MySprache(My.Settings.Beschriftung_Einzelfeuerstaette)
                        End Select

                        'Regelung
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_ce_Uebergabesystem
                            ' Control is added for systems 0, 1 and 2 but not for 3. Regelung code
                            ' n maps one to one to Beschriftung_Uebergabe_Regelung_n, and a value
                            ' outside 0 to 9 adds nothing.
                            Case 0, 1, 2
                                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_ce_Regelung
                                    Case 0
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_0)
                                    Case 1
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_1)
                                    Case 2
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_2)
                                    Case 3
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_3)
                                    Case 4
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_4)
                                    Case 5
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_5)
                                    Case 6
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_6)
                                    Case 7
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_7)
                                    Case 8
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_8)
                                    Case 9
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Uebergabe_Regelung_9)

                                End Select
                        End Select

                        'Anordnung
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_ce_Uebergabesystem
                            ' Placement applies only to systems 0 and 2. Integrated surfaces (1)
                            ' and code 3 get no placement part.
                            Case 0, 2
                                ' Anordnung 0 selects the outer-wall label and 1 the inner-wall
                                ' label. Other values add nothing.
                                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_ce_Anordnung
                                    Case 0
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Anordnung_Aussenwand)
                                    Case 1
                                        _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Anordnung_Innenwand)

                                End Select
                        End Select

                        'Ventilator
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_ce_Uebergabesystem
                            ' The fan part is added for systems 0 and 1 only, and only when
                            ' q_h_ce_Ventilator is True. For electric heating (2) it never
                            ' appears, even when the flag is set.
                            Case 0, 1
                                If VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_ce_Ventilator = True Then _Uebergabe += ", " + MySprache(My.Settings.Beschriftung_Ventilator)

                        End Select

                    ' The variable is still added below, so for code 3 the report gets an empty
                    ' summary rather than no key at all.
                    Case 3
                        _Uebergabe = "" 'Anlagenkennwert
                End Select
                ' This key is added whatever the method code, so it exists after this line,
                ' possibly as an empty string.
                .Variables.Add("Heizung.Uebergabe.Beschreibung", _Uebergabe)

                'Verfahrensauswahl
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_verfahren

                    ' Same pattern as the transfer stage, but keyed on q_h_d_verfahren. An unknown
                    ' code adds neither variable.
                    Case 0 'Tabellenwerte
                        .Variables.Add("Heizung.Verteilung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
                        .Variables.Add("Heizung.Verteilung.Berechnungsart", 0)
                    Case 1 'Detaillierter Nachweis
                        .Variables.Add("Heizung.Verteilung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
                        .Variables.Add("Heizung.Verteilung.Berechnungsart", 1)
                    Case 2 'Rückführung
                        .Variables.Add("Heizung.Verteilung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
                        .Variables.Add("Heizung.Verteilung.Berechnungsart", 2)
                    Case 3 'Anlagenkennwert
                        .Variables.Add("Heizung.Verteilung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
                        .Variables.Add("Heizung.Verteilung.Berechnungsart", 3)

                End Select

                'Allgemeine Angaben Verteilung
                Dim _Verteilung_Beschreibung As String = ""
                ' The distribution summary exists only for codes 0 to 2 and depends first on
                ' q_h_d_Versorgung. Value 0 builds the long list, 1 gives just the decentral
                ' label, and anything else leaves the text empty.
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_verfahren 'Verfahrensauswahl

                    Case 0, 1, 2

                        'Versorgung
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Versorgung
                            ' For a central system the label is assigned with "=" and every later
                            ' part is appended behind ", ". For example, Versorgung 0, Verteilung
                            ' 1, Straenge 0, temperature 1 and pump 0 give "<central>, <inside
                            ' envelope>, <outside risers>, 70°C/55°C, <controlled pump>".
                            Case 0 'Zentrales System
                                _Verteilung_Beschreibung = MySprache(My.Settings.Beschriftung_Zentrales_System)
                                'Verteilung
                                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Verteilung
                                    ' Verteilung 0 and 1 pick the outside and inside envelope
                                    ' labels. The same two labels are used again for the storage
                                    ' placement.
                                    Case 0 'ausserhalb_thermische_Huelle
                                        _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle)
                                    Case 1 'innerhalb_thermische_Huelle
                                        _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle)

                                End Select

                                'Verteilungsstraenge
                                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Verteilungsstraenge
                                    ' Verteilungsstraenge follows the same 0 = outside, 1 = inside
                                    ' pattern with its own pair of labels. Other values add
                                    ' nothing.
                                    Case 0   'ausserhalb_Verteilungsstraenge
                                        _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_ausserhalb_Verteilungsstraenge)
                                    Case 1 'innerhalb_Verteilungsstraenge
                                        _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_innerhalb_Verteilungsstraenge)

                                End Select

                                'Systemtemperatur
                                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Systemtemperatur
                                    ' Systemtemperatur codes 0 to 3 map to fixed supply/return
                                    ' pairs. These are written literally, not through MySprache,
                                    ' so they look the same in every language. Other codes add
                                    ' nothing.
                                    Case 0
                                        _Verteilung_Beschreibung += ", 90°C/70°C"
                                    Case 1
                                        _Verteilung_Beschreibung += ", 70°C/55°C"
                                    Case 2
                                        _Verteilung_Beschreibung += ", 55°C/45°C"
                                    Case 3
                                        _Verteilung_Beschreibung += ", 35°C/28°C"

                                End Select

                                'Pumpenregelung
                                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Pumpenregelung_Art
                                    ' Pump control 0 and 1 select the controlled and uncontrolled
                                    ' pump labels.
                                    Case 0 'geregelte Pumpe
                                        _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_geregelte_Pumpe)
                                    Case 1 'ungeregelte Pumpe
                                        _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_ungeregelte_Pumpe)

                                End Select

                                'Bestand
                                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_verfahren
                                    ' The existing-stock parts are appended only when the method
                                    ' is 2, which is tested again inside the central branch. For
                                    ' methods 0 and 1 the summary ends after the pump part, and a
                                    ' decentral system never reaches this block.
                                    Case 2
                                        'Baujahr Umwaelzpumpe
                                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Bestand_Baujahr_Umwaelzpumpe
                                            ' Codes 0 and 1 each pick one of two period labels,
                                            ' prefixed by the pump-age caption and ": ". Other
                                            ' codes add nothing.
                                            Case 0 'Zeitraum vor 1987
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Bestand_Baujahr_Umwaelzpumpe) + ": " + MySprache(My.Settings.Beschriftung_Zeit_vor_1987)
                                            Case 1 'Zeitraum nach
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Bestand_Baujahr_Umwaelzpumpe) + ": " + MySprache(My.Settings.Beschriftung_Zeit_1987_bis_1994)

                                        End Select

                                        'Zustand_Verteilung
                                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Bestand_Zustand_Verteilung
                                            ' Each condition entry is written as "<caption>:
                                            ' <state label>". Code n maps to
                                            ' Bestand_Zustand_Verteilung_n, for n from 0 to 4.
                                            Case 0
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Zustand_Verteilung) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_0)
                                            Case 1
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Zustand_Verteilung) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_1)
                                            Case 2
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Zustand_Verteilung) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_2)
                                            Case 3
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Zustand_Verteilung) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_3)
                                            Case 4
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Zustand_Verteilung) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_4)

                                        End Select

                                        'Verteilsysteme_V
                                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Bestand_Verteilsysteme_V 'Verteilsysteme_V
                                            ' The three pipe groups V, S and SL share one label
                                            ' set, shifted by one: code 0 uses
                                            ' Bestand_Verteilsysteme_1 and code 12 uses _13. A
                                            ' code above 12 or below 0 adds nothing for that
                                            ' group.
                                            Case 0
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_1)
                                            Case 1
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_2)
                                            Case 2
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_3)
                                            Case 3
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_4)
                                            Case 4
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_5)
                                            Case 5
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_6)
                                            Case 6
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_7)
                                            Case 7
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_8)
                                            Case 8
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_9)
                                            Case 9
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_10)
                                            Case 10
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_11)
                                            Case 11
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_12)
                                            Case 12
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_13)

                                        End Select

                                        'Verteilsysteme_S
                                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Bestand_Verteilsysteme_S
                                            ' Same mapping as the V group; only the caption in
                                            ' front of the label differs.
                                            Case 0
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_1)
                                            Case 1
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_2)
                                            Case 2
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_3)
                                            Case 3
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_4)
                                            Case 4
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_5)
                                            Case 5
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_6)
                                            Case 6
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_7)
                                            Case 7
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_8)
                                            Case 8
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_9)
                                            Case 9
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_10)
                                            Case 10
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_11)
                                            Case 11
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_12)
                                            Case 12
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_13)

                                        End Select

                                        'Verteilsysteme_SL
                                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_Bestand_Verteilsysteme_SL
                                            ' Same mapping again with the SL caption. This is the
                                            ' last part appended to a central-system summary.
                                            Case 0
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_1)
                                            Case 1
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_2)
                                            Case 2
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_3)
                                            Case 3
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_4)
                                            Case 4
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_5)
                                            Case 5
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_6)
                                            Case 6
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_7)
                                            Case 7
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_8)
                                            Case 8
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_9)
                                            Case 9
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_10)
                                            Case 10
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_11)
                                            Case 11
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_12)
                                            Case 12
                                                _Verteilung_Beschreibung += ", " + MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL) + ": " + MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_13)

                                        End Select
                                End Select

                            ' A decentral system shows only its label. The envelope, riser,
                            ' temperature, pump and stock parts are not added.
                            Case 1 'Dezentrales System
                                _Verteilung_Beschreibung = MySprache(My.Settings.Beschriftung_Dezentrales_System)
                        End Select

                    ' Method 3 clears the text explicitly. The variable is still added as an empty
                    ' string.
                    Case 3 '3-Anlagenkennwert
                        _Verteilung_Beschreibung = "" 'Anlagenkennwert

                End Select
                ' This key is added whatever the method code, so the report always receives it
                ' after this line.
                .Variables.Add("Heizung.Verteilung.Beschreibung", _Verteilung_Beschreibung)

                'Detailbeschreibung Verteilung
                Dim _Verteilung_Detailbeschreibung As String = ""
                ' The detail text lists the entered values, and only for method 1. Every other
                ' code, including unknown ones, yields an empty string through Case Else.
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_d_verfahren

                    Case 1 'Detaillierter Nachweis
                        _Verteilung_Detailbeschreibung = ""

                        ' Inside this With block a leading dot refers to the heating entry's
                        ' fields, not to ListLabel_SE. The Variables.Add after End With again
                        ' refers to ListLabel_SE.
                        With VB_Allgemein.Wohnbau.Heizung(Anlagennummer)

                            ' Both counters restart here because the storage and generation
                            ' sections reuse them.
                            z = 0
                            s = 0

                            'Zirkulationspumpe
                            If .q_h_d_Detailwert_Check_Laufzeit Or .q_h_d_Detailwert_Check_Leistungsaufnahme Then
                                ' The pump header is written only when at least one of the two
                                ' pump values is checked. z is still 0 at this point, so the first
                                ' group never gets a leading line break.
                                If z > 0 Then _Verteilung_Detailbeschreibung += vbCr 'neue Zeile
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Zirkulationspumpe) + ": "
                                z += 1
                            End If
                            ' Each value is guarded by its own check flag. An unchecked field is
                            ' left out even if it holds a number.
                            If .q_h_d_Detailwert_Check_Laufzeit Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                ' + binds tighter than &, so the label and " = " are joined first.
                                ' The number is then converted with the current culture, so 5000
                                ' gives "<label> = 5000 h" and decimals use the locale's
                                ' separator.
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Pumpenlaufzeit) + " = " & .q_h_d_Detailwert_Laufzeit & " h"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Leistungsaufnahme Then
                                ' s is 1 if the run time was printed, so the power follows after
                                ' ", ". With both checked the line reads "<pump>: <run time> =
                                ' 5000 h, <power> = 25 W".
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_PumpenLeistungsaufnahme) + " = " & .q_h_d_Detailwert_Leistungsaufnahme & " W"
                                s += 1
                            End If

                            'Horizontale Verteilung
                            s = 0
                            ' Each pipe group writes its header only if any of its four check
                            ' flags is set. Then z decides the line break: after a pump line z is
                            ' 1, so this header begins after vbCr.
                            If .q_h_d_Detailwert_Check_Horizontal_Laenge Or .q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient Or .q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur Or .q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor Then
                                If z > 0 Then _Verteilung_Detailbeschreibung += vbCr 'neue Zeile
                                ' z rises only when a header is written. A group with no checked
                                ' flag therefore adds neither text nor a line break.
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_horizontale_Verteilung) + ": "
                                z += 1
                            End If
                            ' s starts from 0 for this group, as it does for the riser and
                            ' branch groups below.
                            If .q_h_d_Detailwert_Check_Horizontal_Laenge Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                ' Length is printed in m, the heat transfer value in W/mK and the
                                ' ambient temperature in °C. The loss factor has no unit.
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Leitungslaenge) + " = " & .q_h_d_Detailwert_Horizontal_Laenge & " m"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Waermedurchgangskoeffizient) + " = " & .q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient & " W/mK"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_mittl_Umgebungstemperatur) + " = " & .q_h_d_Detailwert_Horizontal_Umgebungstemperatur & " °C"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                ' The loss factor is joined with & on both sides and ends the
                                ' group's line without a trailing separator.
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Waermeverlustfaktor) & " = " & .q_h_d_Detailwert_Horizontal_Waermeverlustfaktor
                                s += 1
                            End If

                            'Strangleitung
                            s = 0
                            ' Riser group: same structure as the horizontal group, reading the
                            ' Strangleitung fields. s was reset just before it, so its first value
                            ' has no leading comma.
                            If .q_h_d_Detailwert_Check_Strangleitung_Laenge Or .q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient Or .q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur Or .q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor Then
                                If z > 0 Then _Verteilung_Detailbeschreibung += vbCr 'neue Zeile
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Strangleitung) + ": "
                                z += 1
                            End If
                            If .q_h_d_Detailwert_Check_Strangleitung_Laenge Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Leitungslaenge) + " = " & .q_h_d_Detailwert_Strangleitung_Laenge & " m"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Waermedurchgangskoeffizient) + " = " & .q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient & " W/mK"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_mittl_Umgebungstemperatur) + " = " & .q_h_d_Detailwert_Strangleitung_Umgebungstemperatur & " °C"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Waermeverlustfaktor) & " = " & .q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor
                                s += 1
                            End If

                            'Stichleitung
                            s = 0
                            ' Branch group: the last of the three pipe groups. If none of its
                            ' flags is set, nothing is written and the detail text ends with the
                            ' previous group.
                            If .q_h_d_Detailwert_Check_Stichleitung_Laenge Or .q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient Or .q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur Or .q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor Then
                                If z > 0 Then _Verteilung_Detailbeschreibung += vbCr 'neue Zeile
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Stichleitung) + ": "
                                z += 1
                            End If


                            ' The counter s was already reset before this header, so the first
                            ' branch value is written without ", ".
                            If .q_h_d_Detailwert_Check_Stichleitung_Laenge Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Leitungslaenge) + " = " & .q_h_d_Detailwert_Stichleitung_Laenge & " m"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Waermedurchgangskoeffizient) + " = " & .q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient & " W/mK"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_mittl_Umgebungstemperatur) + " = " & .q_h_d_Detailwert_Stichleitung_Umgebungstemperatur & " °C"
                                s += 1
                            End If
                            If .q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor Then
                                If s > 0 Then _Verteilung_Detailbeschreibung += ", "
                                _Verteilung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Waermeverlustfaktor) & " = " & .q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor
                                s += 1
                            End If

                        End With

                    Case Else
                        _Verteilung_Detailbeschreibung = "" 'Anlagenkennwert

                End Select
                ' This key is added for every method code. Lines inside the text are separated by
                ' vbCr only.
                .Variables.Add("Heizung.Verteilung.Detailbeschreibung", _Verteilung_Detailbeschreibung)

                'Verfahrensauswahl
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_s_verfahren

                    ' Storage method code, with the same pattern and the same four method labels
                    ' as the other stages. An unknown code adds neither variable.
                    Case 0 'Tabellenwerte
                        .Variables.Add("Heizung.Speicherung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
                        .Variables.Add("Heizung.Speicherung.Berechnungsart", 0)
                    Case 1 'Detaillierter Nachweis
                        .Variables.Add("Heizung.Speicherung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
                        .Variables.Add("Heizung.Speicherung.Berechnungsart", 1)
                    Case 2 'Rückführung
                        .Variables.Add("Heizung.Speicherung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
                        .Variables.Add("Heizung.Speicherung.Berechnungsart", 2)
                    Case 3 'Anlagenkennwert
                        .Variables.Add("Heizung.Speicherung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
                        .Variables.Add("Heizung.Speicherung.Berechnungsart", 3)

                End Select

                'Beschreibung
                Dim _Speicherung As String = ""

                ' Only methods 0 and 1 build a storage summary. Codes 2 and 3 set it empty, and
                ' any other code leaves it empty.
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_s_verfahren 'Verfahrensauswahl
                    Case 0, 1
                        ' The summary starts with the storage-present label. Placement,
                        ' temperature and buffer parts follow, each behind ", ".
                        _Speicherung = MySprache(My.Settings.Beschriftung_Speicherung_vorhanden)

                        'Aufstellung
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_s_Aufstellung
                            ' Aufstellung reuses the envelope labels from the distribution
                            ' summary. Values other than 0 and 1 add nothing.
                            Case 0
                                _Speicherung += ", " + MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle)
                            Case 1
                                _Speicherung += ", " + MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle)

                        End Select

                        'Systemtemperatur HZ
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_s_Systemtemperatur
                            ' Storage system temperature has only two codes: 0 writes 55°C/45°C
                            ' and 1 writes 35°C/28°C. Other values add nothing.
                            Case 0
                                _Speicherung += ", 55°C/45°C"
                            Case 1
                                _Speicherung += ", 35°C/28°C"

                        End Select

                        'Pufferspeicher
                        If VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_s_Pufferspeicher = True Then _Speicherung += ", " + MySprache(My.Settings.Beschriftung_Reihenschaltung_Pufferspeicher)

                    ' Codes 2 and 3 leave the summary empty. The check below can only keep or
                    ' clear the text, so for these codes the description always ends empty.
                    Case 2
                        _Speicherung = "" 'indirekt beheizter Speicher

                    Case 3
                        _Speicherung = "" 'indirekt beheizter Wohnungsstation

                End Select

                'Wenn Kein Speicher
                If VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_s_kein_Speicher = True Then
                    ' When q_h_s_kein_Speicher is True, the flag variable is set to True and the
                    ' summary built above is kept unchanged.
                    .Variables.Add("Heizung.Speicherung.vorhanden", True)

                Else
                    'False wird leer gelassen
                    .Variables.Add("Heizung.Speicherung.vorhanden", False)
                    ' In the other case the summary is cleared. The report then gets False and an
                    ' empty description, whatever text the method code produced.
                    _Speicherung = "" ' mit Code 3 belegen und Feld komplett ausblenden
                End If
                ' This is added after the flag check, so it carries the kept or the cleared text.
                .Variables.Add("Heizung.Speicherung.Beschreibung", _Speicherung)

                'Detailbeschreibung Speicherung
                Dim _Speicherung_Detailbeschreibung As String = ""
                ' Storage details exist only for method 1. Unlike the other detail texts, their
                ' values are separated by vbCr instead of ", ".
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_s_verfahren

                    Case 1 'Detaillierter Nachweis
                        _Speicherung_Detailbeschreibung = ""
                        With VB_Allgemein.Wohnbau.Heizung(Anlagennummer)
                            ' z is reset here, but there is only one group, so z is 0 whenever the
                            ' header is written and the header never gets a leading break.
                            z = 0
                            s = 0

                            'Pufferspeicher
                            If .q_h_s_Detailwert_Check_Bereitschaftswaermeverlust Or .q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil Or .q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe = -1 Then
                                If z > 0 Then _Speicherung_Detailbeschreibung += vbCr 'neue Zeile
                                _Speicherung_Detailbeschreibung += .q_h_s_Detailwert_Bezeichnung & ": "
                                z += 1
                                s += 1
                            End If
                            If .q_h_s_Detailwert_Check_Bereitschaftswaermeverlust Then
                                ' With the header present, s is at least 1, so each value goes on
                                ' its own line. For example, name S1 with both checks gives "S1: "
                                ' vbCr "<loss> = 1,2 kWh/d" vbCr "<volume> = 300 l" under a German
                                ' culture.
                                If s > 0 Then _Speicherung_Detailbeschreibung += vbCr 'neue Zeile
                                _Speicherung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Bereitschaftswaermeverlust) + " = " & .q_h_s_Detailwert_Bereitschaftswaermeverlust & " kWh/d"
                                s += 1
                            End If
                            If .q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil Then
                                If s > 0 Then _Speicherung_Detailbeschreibung += vbCr 'neue Zeile
                                _Speicherung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Speicherinhalt_Hauptteil) + " = " & .q_h_s_Detailwert_Speicherinhalt_Hauptteil & " l"
                                s += 1
                            End If
                            If .q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe = -1 Then
                                If s > 0 Then _Speicherung_Detailbeschreibung += vbCr 'neue Zeile
                                _Speicherung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Nennleistungsaufnahme_Pumpe) + " = " & .q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe & " W"
                                s += 1
                            End If

                        End With

                    Case Else
                        _Speicherung_Detailbeschreibung = "" 'Anlagenkennwert

                End Select
                ' This key is added for every method code and is empty outside method 1.
                .Variables.Add("Heizung.Speicherung.Detailbeschreibung", _Speicherung_Detailbeschreibung)
                'Verfahrensauswahl
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_verfahren

                    ' Generation method code, with the same pattern as the other stages. An
                    ' unknown code adds neither variable.
                    Case 0 'Tabellenwerte
                        .Variables.Add("Heizung.Erzeugung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
                        .Variables.Add("Heizung.Erzeugung.Berechnungsart", 0)
                    Case 1 'Detaillierter Nachweis
                        .Variables.Add("Heizung.Erzeugung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
                        .Variables.Add("Heizung.Erzeugung.Berechnungsart", 1)
                    Case 2 'Rückführung
                        .Variables.Add("Heizung.Erzeugung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
                        .Variables.Add("Heizung.Erzeugung.Berechnungsart", 2)
                    Case 3 'Anlagenkennwert
                        .Variables.Add("Heizung.Erzeugung.Berechnungsart_Text", MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
                        .Variables.Add("Heizung.Erzeugung.Berechnungsart", 3)

                End Select

                'Beschreibung
                Dim _Erzeugung As String = ""
                ' Codes 0 and 1 share one table of generator codes, code 2 uses a second table
                ' with different numbers, and code 3 leaves the text empty. Within a table the
                ' text is built per slot: generator 1, carrier 1, generator 2, carrier 2,
                ' generator 3.
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_verfahren 'Verfahrensauswahl

                    Case 0, 1

                        'Erzeuger_1
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Erzeuger_1
                            ' Generator 1 is assigned with "=", so it opens the text. The cases
                            ' are not in numeric order, which has no effect because each one names
                            ' a single value. A code missing from the list, such as 21, leaves the
                            ' text empty, and the carrier part that follows then starts with ", ".
                            Case 0
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_0)
                            Case 1
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_1)
                            Case 15
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_15)
                            Case 16
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_16)
                            Case 2
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_2)
                            Case 3
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_3)
                            Case 4
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_4)
                            Case 17
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_17)
                            Case 18
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_18)
                            Case 19
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_19)
                            Case 5
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_5)
                            Case 6
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_6)
                            Case 7
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_7)
                            Case 8
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_8)
                            Case 9
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_9)
                            Case 10
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_10)
                            Case 11
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_11)
                            Case 12
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_12)
                            Case 13
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_13)
                            Case 14
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_14)

                            Case 20
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_20)

                            Case 24
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_24)

                            Case 26
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_26)
                            Case 27
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_27)
                            Case 28
                                _Erzeugung = MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_28)
                        End Select

                        'Energietraeger_1
                        _Erzeugung += ", " + MySprache(My.Settings.Beschriftung_Energietraeger) + ": " + VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Energietraeger_1).Name

                        'Erzeuger_2
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Erzeuger_2
                            ' Code 1000 means there is no second generator. It prints the "none"
                            ' label, and below it suppresses the second carrier. Every other
                            ' listed code starts a new line with vbCr and the generator-2 caption.
                            Case 1000
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner)
                            Case 0
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_0)
                            Case 1
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_1)
                            Case 15
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_15)
                            Case 16
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_16)
                            Case 2
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_2)
                            Case 3
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_3)
                            Case 4
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_4)
                            Case 17
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_17)
                            Case 18
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_18)
                            Case 19
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_19)
                            Case 5
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_5)
                            Case 6
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_6)
                            Case 7
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_7)
                            Case 8
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_8)
                            Case 9
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_9)
                            Case 10
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_10)
                            Case 11
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_11)
                            Case 12
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_12)
                            Case 13
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_13)
                            Case 14
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_14)

                            Case 20
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_20)

                            Case 24
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_24)

                            Case 26
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_26)
                            Case 27
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_27)
                            Case 28
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_28)

                        End Select

                        'Energietraeger_2
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Erzeuger_2
                            Case 1000 'entfällt
                            ' Case Else covers every code except 1000, including codes the list
                            ' above did not match. In that case a carrier name is appended without
                            ' a generator-2 line. The carrier is read from
                            ' VB_Konstante.Primaerenergiefaktor at index q_h_g_Energietraeger_2,
                            ' which must be valid for that collection.
                            Case Else
                                _Erzeugung += ", " + MySprache(My.Settings.Beschriftung_Energietraeger) + ": " + VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Energietraeger_2).Name
                        End Select

                        'Kaminbetrieb, "HL_() + ist nur relevant wenn Feuerung geht
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Erzeuger_2
                            Case 5 To 12

                        End Select

                        'Erzeuger_3
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Erzeuger_3
                            ' Generator 3 has only two codes: 0 writes the "none" label and 1 the
                            ' solar label, each on a new line, and it gets no carrier. The
                            ' following room-air-independent note goes at the very end of the
                            ' text, only if its flag is True and ANutz is at most 500.
                            Case 0
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 3: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner)
                            Case 1
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 3: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Solar)
                        End Select

                        'Raumluftunabhaengiger Betrieb
                        If VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Raumluftunabhaengige_Betriebsweise = True And VB_Allgemein.Wohnbau.ANutz <= 500 Then _Erzeugung += ", " + MySprache(My.Settings.Beschriftung_Raumluftunabhaengige_Betriebsweise)

                    ' Code 2 uses its own table of generator codes (30 to 112, with gaps). It
                    ' appends generator 1 with += onto the still empty string. Otherwise it
                    ' follows the same order as codes 0 and 1: carrier 1, generator 2 with 1000
                    ' meaning none, carrier 2, generator 3, room-air note.
                    Case 2 'Handeingabe
                        'Erzeuger_1
                        'Energietraeger_1
                        'Erzeuger_2
                        'Energietraeger_2
                        'Erzeuger_3

                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Erzeuger_1

                            ' A code from the first table, such as 5, matches nothing here. The
                            ' text then starts directly with ", " and the first carrier.
                            Case 30
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_30)

                            Case 31
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_31)

                            Case 110
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_110)

                            Case 33
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_33)

                            Case 34
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_34)

                            Case 111
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_111)

                            Case 36
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_36)

                            Case 37
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_37)

                            Case 112
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_112)

                            Case 39
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_39)

                            Case 40
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_40)

                            Case 41
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_41)

                            Case 42
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_42)

                            Case 43
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_43)

                            Case 44
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_44)

                            Case 45
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_45)

                            Case 46
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_46)

                            Case 47
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_47)

                            Case 48
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_48)

                            Case 49
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_49)

                            Case 50
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_50)

                            Case 51
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_51)

                            Case 53
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_53)

                            Case 55
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_55)

                            Case 56
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_56)

                            Case 57
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_57)

                            Case 58
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_58)

                            Case 59
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_59)

                            Case 60
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_60)

                            Case 61
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_61)

                            Case 62
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_62)

                            Case 63
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_63)

                            Case 64
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_64)

                            Case 65
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_65)

                            Case 66
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_66)

                            Case 67
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_67)

                            Case 68
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_68)

                            Case 69
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_69)

                            Case 70
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_70)

                            Case 71
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_71)

                            Case 72
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_72)

                            Case 80
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_80)

                            Case 81
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_81)

                            Case 82
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_82)

                            Case 83
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_83)

                            Case 84
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_84)

                            Case 85
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_85)

                            Case 90
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_90)

                            Case 95
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_95)

                            Case 96
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_96)

                            Case 97
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_97)

                            Case 99
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_99)

                            Case 100
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_100)

                            Case 101
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_101)

                            Case 102
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_102)

                            Case 103
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_103)

                            Case 104
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_104)

                            Case 105
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_105)

                            Case 106
                                _Erzeugung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_106)

                        End Select
                        ' The first carrier is appended unconditionally, even when no generator-1
                        ' label was written.
                        _Erzeugung += ", " + MySprache(My.Settings.Beschriftung_Energietraeger) + ": " + VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Energietraeger_1).Name


                        ' Generator 2 uses the same second table. 1000 again prints the "none"
                        ' label and suppresses the second carrier below.
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Erzeuger_2
                            Case 1000
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner)
                            Case 30
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_30)
                            Case 31
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_31)
                            Case 110
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_110)
                            Case 33
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_33)
                            Case 34
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_34)
                            Case 111
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_111)
                            Case 36
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_36)
                            Case 37
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_37)
                            Case 112
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_112)
                            Case 39
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_39)
                            Case 40
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_40)
                            Case 41
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_41)
                            Case 42
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_42)
                            Case 43
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_43)
                            Case 44
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_44)
                            Case 45
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_45)
                            Case 46
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_46)
                            Case 47
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_47)
                            Case 48
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_48)
                            Case 49
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_49)
                            Case 50
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_50)
                            Case 51
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_51)
                            Case 53
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_53)
                            Case 55
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_55)
                            Case 56
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_56)
                            Case 57
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_57)
                            Case 58
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_58)
                            Case 59
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_59)
                            Case 60
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_60)
                            Case 61
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_61)
                            Case 62
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_62)
                            Case 63
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_63)
                            Case 64
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_64)
                            Case 65
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_65)
                            Case 66
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_66)
                            Case 67
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_67)
                            Case 68
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_68)
                            Case 69
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_69)
                            Case 70
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_70)
                            Case 71
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_71)
                            Case 72
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_72)
                            Case 80
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_80)
                            Case 81
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_81)
                            Case 82
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_82)
                            Case 83
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_83)
                            Case 84
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_84)
                            Case 85
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_85)
                            Case 90
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_90)
                            Case 95
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_95)
                            Case 96
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_96)
                            Case 97
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_97)
                            Case 99
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_99)
                            Case 100
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_100)
                            Case 101
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_101)
                            Case 102
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_102)
                            Case 103
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_103)
                            Case 104
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_104)
                            Case 105
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_105)
                            Case 106
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_HZ_4701_106)
                        End Select

                        'Energietraeger_2
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Erzeuger_2
                            ' With 1000 nothing is appended. Every other value, even one the table
                            ' above does not know, appends the carrier name.
                            Case 1000 'entfällt
                            Case Else
                                _Erzeugung += ", " + MySprache(My.Settings.Beschriftung_Energietraeger) + ": " + VB_Konstante.Primaerenergiefaktor(VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Energietraeger_2).Name
                        End Select

                        'Erzeuger_3
                        Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Erzeuger_3
                            ' Same generator-3 handling as for codes 0 and 1. The room-air note
                            ' that follows uses the same ANutz limit of 500.
                            Case 0
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 3: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_keiner)
                            Case 1
                                _Erzeugung += vbCr + MySprache(My.Settings.Beschriftung_Erzeuger) + " 3: " + MySprache(My.Settings.Beschriftung_Erzeugertyp_4701_Solar)
                        End Select

                        'Raumluftunabhaengiger Betrieb
                        If VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_Raumluftunabhaengige_Betriebsweise = True And VB_Allgemein.Wohnbau.ANutz <= 500 Then _Erzeugung += ", " + MySprache(My.Settings.Beschriftung_Raumluftunabhaengige_Betriebsweise)

                    ' Method 3 yields an empty generation summary; the variable is still added.
                    Case 3 'Anlagenkennwert
                        _Erzeugung = ""

                End Select
                ' This key is added for every method code.
                .Variables.Add("Heizung.Erzeugung.Beschreibung", _Erzeugung)

                'Detailbeschreibung Erzeugung
                Dim _Erzeugung_Detailbeschreibung As String = ""
                ' Generator details exist only for method 1. There are two blocks, one per
                ' generator. Each opens with "<generator> n: <entered name>" and a line break,
                ' followed by the checked values joined with ", ".
                Select Case VB_Allgemein.Wohnbau.Heizung(Anlagennummer).q_h_g_verfahren

                    Case 1 'Detaillierter Nachweis
                        _Erzeugung_Detailbeschreibung = ""
                        With VB_Allgemein.Wohnbau.Heizung(Anlagennummer)
                            z = 0
                            s = 0
                            ' Generator 1's header appears if any of its seven check flags is set.
                            ' z is 0 here, so the first header has no leading break.
                            If .q_h_g_Detailwert_Check_Nennwaermeleistung_1 Or .q_h_g_Detailwert_Check_Teillastwirkungsgrad_1 Or .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1 Or .q_h_g_Detailwert_Check_Jahresarbeitszahl_1 Or .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1 Or .q_h_g_Detailwert_Check_Vorlauf_1 Or .q_h_g_Detailwert_Check_Ruecklauf_1 Then
                                If z > 0 Then _Erzeugung_Detailbeschreibung += vbCr 'neue Zeile
                                ' + binds tighter than &, so the entered name and vbCr are joined
                                ' first and then appended. The values that follow therefore start
                                ' on the next line.
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 1: " & .q_h_g_Detailwert_Bezeichnung_1 + vbCr
                                z += 1
                            End If
                            If .q_h_g_Detailwert_Check_Nennwaermeleistung_1 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                ' Values always print in this order: Nennwaermeleistung (kW),
                                ' Teillastwirkungsgrad, Bereitschaftswaermeverlust, Vorlauf and
                                ' Ruecklauf (°C), Jahresarbeitszahl, WP_Leistungsaufnahme (kW).
                                ' The order does not depend on which flags were set.
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Kessel_Nennwaermeleistung) + " = " & .q_h_g_Detailwert_Nennwaermeleistung_1 & " kW"
                                s += 1
                            End If
                            If .q_h_g_Detailwert_Check_Teillastwirkungsgrad_1 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                ' Efficiency and standby loss print without a unit. & converts
                                ' them with the current culture, so 0.95 prints as 0,95 under
                                ' German settings.
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Teillastwirkungsgrad_30) + " = " & .q_h_g_Detailwert_Teillastwirkungsgrad_1
                                s += 1
                            End If

                            If .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Bereitschaftswaermeverlust_70) + " = " & .q_h_g_Detailwert_Bereitschaftswaermeverlust_1
                                s += 1
                            End If
                            ' Supply and return temperature are printed for generator 1 only. The
                            ' generator-2 block has no such fields.
                            If .q_h_g_Detailwert_Check_Vorlauf_1 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Vorlauftemperatur) + " = " & .q_h_g_Detailwert_Vorlauf_1 & " °C"
                                s += 1
                            End If
                            If .q_h_g_Detailwert_Check_Ruecklauf_1 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Ruecklauftemperatur) + " = " & .q_h_g_Detailwert_Ruecklauf_1 & " °C"
                                s += 1
                            End If
                            ' With s already above 0 from earlier values, the performance factor
                            ' follows after ", " on the same line.
                            If .q_h_g_Detailwert_Check_Jahresarbeitszahl_1 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Jahresarbeitszahl) + " = " & .q_h_g_Detailwert_Jahresarbeitszahl_1
                                s += 1
                            End If

                            If .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_WP_Leistungsaufnahme) + " = " & .q_h_g_Detailwert_WP_Leistungsaufnahme_1 & " kW"
                                s += 1
                            End If

                            ' s restarts for generator 2 while z keeps its value. If generator 1
                            ' wrote anything, the generator-2 header begins on a new line after
                            ' generator 1's values.
                            s = 0
                            ' Generator 2 has five check flags. Supply and return temperature are
                            ' neither tested nor printed for it.
                            If .q_h_g_Detailwert_Check_Nennwaermeleistung_2 Or .q_h_g_Detailwert_Check_Teillastwirkungsgrad_2 Or .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2 Or .q_h_g_Detailwert_Check_Jahresarbeitszahl_2 Or .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2 Then
                                If z > 0 Then _Erzeugung_Detailbeschreibung += vbCr 'neue Zeile
                                ' Example with both generators: "<gen> 1: Kessel" vbCr "<power> =
                                ' 20 kW, <factor> = 3,5" vbCr "<gen> 2: WP" vbCr "<input> = 4 kW".
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Erzeuger) + " 2: " + .q_h_g_Detailwert_Bezeichnung_2 + vbCr
                                z += 1
                            End If
                            If .q_h_g_Detailwert_Check_Nennwaermeleistung_2 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Kessel_Nennwaermeleistung) + " = " & .q_h_g_Detailwert_Nennwaermeleistung_2 & " kW"
                                s += 1
                            End If
                            ' Same part-load output as for generator 1, with no unit and converted
                            ' with the current culture.
                            If .q_h_g_Detailwert_Check_Teillastwirkungsgrad_2 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Teillastwirkungsgrad_30) + " = " & .q_h_g_Detailwert_Teillastwirkungsgrad_2
                                s += 1
                            End If

                            If .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Bereitschaftswaermeverlust_70) + " = " & .q_h_g_Detailwert_Bereitschaftswaermeverlust_2
                                s += 1
                            End If
                            If .q_h_g_Detailwert_Check_Jahresarbeitszahl_2 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_Jahresarbeitszahl) + " = " & .q_h_g_Detailwert_Jahresarbeitszahl_2
                                s += 1
                            End If

                            ' The heat-pump input closes the generator-2 line. Nothing is appended
                            ' after the last value.
                            If .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2 Then
                                If s > 0 Then _Erzeugung_Detailbeschreibung += ", "
                                _Erzeugung_Detailbeschreibung += MySprache(My.Settings.Beschriftung_WP_Leistungsaufnahme) + " = " & .q_h_g_Detailwert_WP_Leistungsaufnahme_2 & " kW"
                                s += 1
                            End If
                        End With
                    ' Every other method code yields an empty detail text.
                    Case Else
                        _Erzeugung_Detailbeschreibung = "" 'Anlagenkennwert

                End Select
                ' This key is added regardless of the method code.
                .Variables.Add("Heizung.Erzeugung.Detailbeschreibung", _Erzeugung_Detailbeschreibung)

                'Referenzgebäude/Anlage
                If VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 0 And VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then 'Prüfung ob Bestand, da identisch
                    ' This fixed German sentence is used only when Energiegesetz is 0 and
                    ' Gebaeudetyp is 3 at the same time. It is written literally, not through
                    ' MySprache.
                    .Variables.Add("Heizung.Referenzgebaeude", "Die Referenzanlage entspricht der Anlage im Projekt.")

                Else 'Neue Prozesse, da die Referenz anders ist.
                    ' All other combinations of Energiegesetz and Gebaeudetyp take the MySprache
                    ' reference label.
                    .Variables.Add("Heizung.Referenzgebaeude", MySprache(My.Settings.Beschriftung_Referenzgebaeude_Heizung_4108_1))

                End If


                'Bilder
                .Variables.Add("Heizung.Bilder.Uebersicht", Bild_laden(VB_Version.DatenPfadTemp + "\temp\" & "Anlage_Heizung_Grafik_4701_" + CStr(VB_Version.Bildnummer) + ".png"))
                ' Each path is built from DatenPfadTemp, the temp subfolder and the Bildnummer
                ' raised at the start. For example, number 5 gives
                ' ...\temp\Anlage_Heizung_Projekt_5.Png, and Bild_laden receives that full path.
                .Variables.Add("Heizung.Bilder.Formblatt", Bild_laden(VB_Version.DatenPfadTemp + "\temp\" & "Anlage_Heizung_Projekt_" + CStr(VB_Version.Bildnummer) + ".Png"))
                ' The reference picture follows the same pattern with the Referenz prefix and the
                ' same number.
                .Variables.Add("Heizung.Bilder.Formblatt_Referenz", Bild_laden(VB_Version.DatenPfadTemp + "\temp\" & "Anlage_Heizung_Referenz_" + CStr(VB_Version.Bildnummer) + ".Png"))

            End With


        Catch ex As Exception
            ' Message and stack trace are joined with no separator. After the box closes the
            ' method returns normally, so the caller gets no sign that the variables are
            ' incomplete.
            MsgBox(ex.Message + ex.StackTrace)

        End Try

    End Sub
#End Region

#End Region

#End Region


End Class
