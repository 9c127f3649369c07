' Turns numeric codes from an energy assessment into display strings for printed reports, and also
' loads and saves images and forces a garbage collection. Most functions follow one pattern: the
' function's return variable is set to an empty string, then a Select Case compares the code with
' integer literals and returns a label from My.Settings passed through MySprache. A code that
' matches no Case falls through to End Function, so the caller gets "". A few functions return
' fixed German text instead, and the Zone functions combine the zone number with the name of the
' VB_Zonen entry at that index. The functions keep no state of their own and need no call order;
' they read only their arguments, My.Settings, MySprache and VB_Zonen.
Option Explicit On
Imports System.Math
Imports Start.Modul_Sprache
Imports Start.Modul_Variablen
''' <summary>
''' All members are Public functions of a Module, so report code calls them by name without an
''' instance. The module holds no fields of its own.
''' </summary>
Module Drucken_LL_Strings

#Region "Sub und Function"

    ''' <summary>
    ''' Loads an image of a print job through the file system of the machine, so a path written with
    ''' backslashes is found wherever the program runs. The file is read at once and not kept open.
    ''' </summary>
    Public Function Bild_laden(ByVal Datei As String) As Image
        ' Image.FromStream gets an in-memory copy of the file bytes. The MemoryStream is not
        ' disposed here; an Image made by FromStream needs its source stream to stay readable for
        ' the image's whole lifetime. A missing path or bytes that are not a valid image end in
        ' the exception thrown by ReadAllBytes or FromStream, which reaches the caller unchanged.
        Return Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Datei)))
    End Function

    ''' <summary>
    ''' Saves an image of a print job the same way Bild_laden reads it.
    ''' </summary>
    Public Sub Bild_speichern(ByVal Bild As Image, ByVal Datei As String, ByVal Format As Imaging.ImageFormat)
        ' FileMode.Create creates the file, or truncates an existing one first, so an older and
        ' larger image at the same path leaves no trailing bytes behind.
        Using Strom As New IO.FileStream(Datei, IO.FileMode.Create)
            ' Format alone decides the encoding, whatever extension Datei has. The Using block
            ' closes the stream even when Save throws, so no handle stays open on a half-written
            ' file.
            Bild.Save(Strom, Format)
        End Using
    End Sub

    ''' <summary>
    ''' Forces a full garbage collection, then blocks the calling thread until the finalizers queued
    ''' by that collection have run.
    ''' </summary>
    Public Sub Speicher_zuruecksetzen()
        GC.Collect()
        ' This runs after Collect because Collect only queues unreachable objects that have
        ' finalizers. Once those finalizers have run, the memory of those objects is freed by a
        ' later collection, since Collect is not called a second time here.
        GC.WaitForPendingFinalizers()
    End Sub

#Region "Energetische Bewertung"

#Region "Raumzone"

    ''' <summary>
    ''' Codes 0, 1 and 2 map to setpoint labels 1, 2 and 3 from My.Settings, each passed through
    ''' MySprache. The Single code is compared exactly with integer literals, so 2 returns label 3,
    ''' while 2.5, 3 or a negative value match no Case.
    ''' </summary>
    Public Function String_Zone_Raum_Solltemperatur(ByVal Wert As Single) As String
        ' The function variable is set to "" first. When no Case returns, End Function hands back
        ' this value, so an unknown code prints as an empty field; every function below that
        ' starts with this assignment behaves the same way.
        String_Zone_Raum_Solltemperatur = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_3)
        End Select
    End Function
    ''' <summary>
    ''' Codes 0, 1 and 2 give the labels named tief, mittel and hoch in that order; any other code
    ''' gives "".
    ''' </summary>
    Public Function String_Zone_Waermezufuhr(ByVal Wert As Single) As String
        String_Zone_Waermezufuhr = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_tief)
            Case 1 : Return MySprache(My.Settings.Beschriftung_mittel)
            Case 2 : Return MySprache(My.Settings.Beschriftung_hoch)
        End Select
    End Function

    ''' <summary>
    ''' Wert1 picks the basis, and Wert2 is read only when Wert1 is 1. Example: Wert1 = 1 and Wert2
    ''' = 2 give the personenbezogen label, then " (", the Personenbelegung_3 label and ")". Wert1 =
    ''' 1 with Wert2 = 4 matches no inner Case, both Select blocks end, and the result is "".
    ''' </summary>
    Public Function String_Zone_Mindestaussenluftvolumenstrom(ByVal Wert1 As Single, ByVal Wert2 As Single) As String
        String_Zone_Mindestaussenluftvolumenstrom = ""

        Select Case Wert1
            ' With Wert1 = 0 the second code is ignored, so every Wert2 gives the same
            ' Flaechenbezogen label.
            Case 0 : Return MySprache(My.Settings.Beschriftung_Flaechenbezogen)
            Case 1
                Select Case Wert2
                    ' Both operands of + are strings here, so + concatenates. The three branches
                    ' differ only in which Personenbelegung label goes between the parentheses.
                    Case 0 : Return MySprache(My.Settings.Beschriftung_personenbezogen) + " (" + MySprache(My.Settings.Beschriftung_Personenbelegung_1) + ")"
                    Case 1 : Return MySprache(My.Settings.Beschriftung_personenbezogen) + " (" + MySprache(My.Settings.Beschriftung_Personenbelegung_2) + ")"
                    Case 2 : Return MySprache(My.Settings.Beschriftung_personenbezogen) + " (" + MySprache(My.Settings.Beschriftung_Personenbelegung_3) + ")"
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 select Bauart labels 1 to 4, so the label number is the code plus one. Any
    ''' other value, including 4 or a fraction, gives "".
    ''' </summary>
    Public Function String_Zone_Bauart(ByVal Wert As Single) As String
        String_Zone_Bauart = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Bauart_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Bauart_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Bauart_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Bauart_4)
        End Select
    End Function

    ''' <summary>
    ''' Same shape as String_Zone_Bauart: codes 0 to 3 give Konditonierung labels 1 to 4, spelled as
    ''' the settings spell them, and other codes give "".
    ''' </summary>
    Public Function String_Zone_Konditonierung(ByVal Wert As Single) As String
        String_Zone_Konditonierung = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Konditonierung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Konditonierung_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Konditonierung_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Konditonierung_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 give the four Einstufung_der_Dichtheit labels in order; unknown codes keep the
    ''' pre-set "".
    ''' </summary>
    Public Function String_Zone_Einstufung_der_Dichtheit(ByVal Wert As Single) As String
        String_Zone_Einstufung_der_Dichtheit = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_4)
        End Select
    End Function

    ''' <summary>
    ''' Three codes, 0 to 2, each map to Fensterlueftung_Art label code plus one; code 3 already
    ''' returns "".
    ''' </summary>
    Public Function String_Zone_Fensterlueftung_Art(ByVal Wert As Single) As String
        String_Zone_Fensterlueftung_Art = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Fensterlueftung_Art_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Fensterlueftung_Art_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Fensterlueftung_Art_3)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0, 1 and 2 give Windabschirmungsklasse labels 1, 2 and 3; other codes give "".
    ''' </summary>
    Public Function String_Zone_Windabschirmungsklasse(ByVal Wert As Single) As String
        String_Zone_Windabschirmungsklasse = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Windabschirmungsklasse_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Windabschirmungsklasse_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Windabschirmungsklasse_3)
        End Select
    End Function

    ''' <summary>
    ''' Code 0 gives the Nutzungsbezogen label and code 1 the Flaechenbezogen label. The latter is
    ''' the same setting that String_Zone_Mindestaussenluftvolumenstrom returns for Wert1 = 0, so
    ''' editing that setting changes both outputs.
    ''' </summary>
    Public Function String_Zone_RichtwerteWW_Bezug(ByVal Wert As Single) As String
        String_Zone_RichtwerteWW_Bezug = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Nutzungsbezogen)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Flaechenbezogen)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 use the numbered Nachtabschaltung_Nutzungstage labels, but code 2 uses the
    ''' separate Beschriftung_Nachtabschaltung setting. That breaks the code-plus-one pattern the
    ''' neighbouring functions follow.
    ''' </summary>
    Public Function String_Zone_Nachtabschaltung_Nutzungstage(ByVal Wert As Single) As String
        String_Zone_Nachtabschaltung_Nutzungstage = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Nachtabschaltung)
        End Select
    End Function

    ''' <summary>
    ''' Unlike the function above, all three codes use numbered labels here: 0, 1 and 2 give
    ''' Nachtabschaltung_Nicht_Nutzungstage labels 1, 2 and 3.
    ''' </summary>
    Public Function String_Zone_Nachtabschaltung_Nicht_Nutzungstage(ByVal Wert As Single) As String
        String_Zone_Nachtabschaltung_Nicht_Nutzungstage = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_3)
        End Select
    End Function


#End Region

#Region "Bereich Beleuchtung"

    ''' <summary>
    ''' Codes 0 to 2 give Art_Berechnung labels 1 to 3; any other code gives "".
    ''' </summary>
    Public Function String_Beleuchtung_Berechnungsart(ByVal Wert As Single) As String

        String_Beleuchtung_Berechnungsart = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Art_Berechnung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Art_Berechnung_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Art_Berechnung_3)
        End Select
    End Function


    ''' <summary>
    ''' Returns one of two fixed German texts written in the code, not passed through MySprache.
    ''' Both Boolean values are covered, so the result is never empty.
    ''' </summary>
    Public Function String_Beleuchtung_Praesenzmelder(ByVal Wert As Boolean) As String

        If Wert = True Then
            Return "mit Präsenzmelder"
        Else
            Return "ohne Präsenzmelder"
        End If
    End Function

    ''' <summary>
    ''' Codes 0, 1 and 2 give Art_Kontrollsystem labels 1, 2 and 3; other codes give "".
    ''' </summary>
    Public Function String_Beleuchtung_Kontrollsystem(ByVal Wert As Single) As String

        String_Beleuchtung_Kontrollsystem = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Art_Kontrollsystem_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Art_Kontrollsystem_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Art_Kontrollsystem_3)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0, 1 and 2 give Art_Beleuchtung labels 1, 2 and 3; other codes give "".
    ''' </summary>
    Public Function String_Beleuchtung_Beleuchtungsart(ByVal Wert As Single) As String

        String_Beleuchtung_Beleuchtungsart = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Art_Beleuchtung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Art_Beleuchtung_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Art_Beleuchtung_3)
        End Select
    End Function


    ''' <summary>
    ''' Fifteen codes, 0 to 14, each map to Art_Lampe label code plus one; for example, code 9 gives
    ''' Beschriftung_Art_Lampe_10. Codes 15 and above give "", so adding a lamp type needs both a
    ''' new setting and a new Case.
    ''' </summary>
    Public Function String_Beleuchtung_Lampenart(ByVal Wert As Single) As String
        String_Beleuchtung_Lampenart = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_5)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_6)
            Case 6 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_7)
            Case 7 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_8)
            Case 8 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_9)
            Case 9 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_10)
            Case 10 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_11)
            Case 11 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_12)
            Case 12 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_13)
            Case 13 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_14)
            Case 14 : Return MySprache(My.Settings.Beschriftung_Art_Lampe_15)
        End Select
    End Function

    ''' <summary>
    ''' Only two codes are known: 0 gives Monatsverteilung label 1 and 1 gives label 2.
    ''' </summary>
    Public Function String_Beleuchtung_Monatsverteilung(ByVal Wert As Single) As String

        String_Beleuchtung_Monatsverteilung = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Monatsverteilung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Monatsverteilung_2)
        End Select
    End Function


#End Region

#Region "Bereich Warmwasser"

    ''' <summary>
    ''' Select Case on a Boolean with both False and True listed always returns, so the pre-set ""
    ''' is never the result. The texts are fixed German words, not settings.
    ''' </summary>
    Public Function String_Warmwasser_Ja_Nein(ByVal Wert As Boolean) As String
        String_Warmwasser_Ja_Nein = ""

        Select Case Wert
            Case False : Return "Nein"
            Case True : Return "Ja"
        End Select
    End Function


    ''' <summary>
    ''' Codes 0 to 3 select Korrektur_Waermebedarf labels 1 to 4; other codes give "".
    ''' </summary>
    Public Function String_Warmwasser_Korrektur_Waermebedarf(ByVal Wert As Single) As String
        String_Warmwasser_Korrektur_Waermebedarf = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 select Verteilung_Zirkulationspumpe labels 1 to 4; any other code gives "".
    ''' </summary>
    Public Function String_Warmwasser_Zirkulationspumpe(ByVal Wert As Single) As String
        String_Warmwasser_Zirkulationspumpe = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Verteilung_Zirkulationspumpe_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Verteilung_Zirkulationspumpe_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Verteilung_Zirkulationspumpe_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Verteilung_Zirkulationspumpe_4)
        End Select
    End Function


    ''' <summary>
    ''' Only two codes: 0 and 1 give Installationswand labels 1 and 2.
    ''' </summary>
    Public Function String_Warmwasser_Installationswand(ByVal Wert As Single) As String
        String_Warmwasser_Installationswand = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Installationswand_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Installationswand_2)
        End Select
    End Function

    ''' <summary>
    ''' Uses the same Verteilleitungen settings and mapping as
    ''' String_Heizung_Verteilung_Verteilleitungen, 0 to 3 onto labels 1 to 4. Both functions
    ''' therefore print identical text for a given code.
    ''' </summary>
    Public Function String_Warmwasser_Verteilleitungen_Typ(ByVal Wert As Single) As String
        String_Warmwasser_Verteilleitungen_Typ = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_4)
        End Select
    End Function

    ''' <summary>
    ''' Maps codes 0 to 3 onto Verteilung_Gruppe labels 1 to 4, exactly as
    ''' String_Warmwasser_Gruppe_Zentral does; the two functions give the same result for every
    ''' input.
    ''' </summary>
    Public Function String_Warmwasser_Verteilung_Gruppe(ByVal Wert As Single) As String
        String_Warmwasser_Verteilung_Gruppe = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 give Dezentral labels 1 to 3. Code 3 gives "" here, while
    ''' String_Warmwasser_Gruppe_Dezentral maps it to Dezentral label 4.
    ''' </summary>
    Public Function String_Warmwasser_Verteilung_Dezentral(ByVal Wert As Single) As String
        String_Warmwasser_Verteilung_Dezentral = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Dezentral_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Dezentral_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Dezentral_3)
        End Select
    End Function

    ''' <summary>
    ''' Eleven codes, 0 to 10, map onto Strangleitungen labels 1 to 11, the same settings and
    ''' mapping as String_Heizung_Verteilung_Strangleitungen.
    ''' </summary>
    Public Function String_Warmwasser_Strangleitungen_Typ(ByVal Wert As Single) As String
        String_Warmwasser_Strangleitungen_Typ = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_5)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_6)
            Case 6 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_7)
            Case 7 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_8)
            Case 8 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_9)
            Case 9 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_10)
            Case 10 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_11)
        End Select
    End Function

    ''' <summary>
    ''' Eight codes, 0 to 7, map onto Stichleitungen labels 1 to 8.
    ''' String_Heizung_Verteilung_Anbindeleitungen reads the same eight settings in the same order.
    ''' </summary>
    Public Function String_Warmwasser_Stichleitungen_Typ(ByVal Wert As Single) As String
        String_Warmwasser_Stichleitungen_Typ = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_5)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_6)
            Case 6 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_7)
            Case 7 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_8)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Leitungsverlegung labels 1 and 2; other codes give "".
    ''' </summary>
    Public Function String_Warmwasser_Leitungsverlegung(ByVal Wert As Single) As String
        String_Warmwasser_Leitungsverlegung = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Leitungsverlegung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Leitungsverlegung_2)
        End Select
    End Function

    ''' <summary>
    ''' Same mapping as String_Warmwasser_Verteilung_Gruppe: codes 0 to 3 give Verteilung_Gruppe
    ''' labels 1 to 4, not the Verteilung_HZ_Gruppe labels read by String_Heizung_Verteilung_Gruppe.
    ''' </summary>
    Public Function String_Warmwasser_Gruppe_Zentral(ByVal Wert As Single) As String
        String_Warmwasser_Gruppe_Zentral = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_4)
        End Select
    End Function

    ''' <summary>
    ''' Covers one more code than String_Warmwasser_Verteilung_Dezentral: codes 0 to 3 give
    ''' Dezentral labels 1 to 4.
    ''' </summary>
    Public Function String_Warmwasser_Gruppe_Dezentral(ByVal Wert As Single) As String
        String_Warmwasser_Gruppe_Dezentral = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Dezentral_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Dezentral_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Dezentral_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Dezentral_4)
        End Select
    End Function

    ''' <summary>
    ''' Wert1 picks the storage type, and Wert2 is read only when Wert1 is 2, where it adds the
    ''' Elektrospeichertyp label in parentheses. Example: Wert1 = 2 and Wert2 = 1 give the
    ''' Speicher_Typ_3 label, " (", the Elektrospeichertyp_2 label and ")". Wert1 = 3 gives the
    ''' Speicher_Typ_4 label whatever Wert2 is.
    ''' </summary>
    Public Function String_Warmwasser_Speicher_Typ(ByVal Wert1 As Single, ByVal Wert2 As Single) As String
        String_Warmwasser_Speicher_Typ = ""

        Select Case Wert1
            Case 0 : Return MySprache(My.Settings.Beschriftung_Speicher_Typ_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Speicher_Typ_2)
            ' If Wert2 is neither 0 nor 1, the inner Select ends without a return. The outer
            ' Select is also finished, because this Case already matched, so the function returns
            ' "".
            Case 2
                Select Case Wert2
                    ' & joins the parts. The parenthetical labels are the same settings that
                    ' String_Warmwasser_Elektrisch_beheizter_Speicher_Typ returns on its own.
                    Case 0 : Return MySprache(My.Settings.Beschriftung_Speicher_Typ_3) & " (" & MySprache(My.Settings.Beschriftung_Elektrospeichertyp_1) & ")"
                    Case 1 : Return MySprache(My.Settings.Beschriftung_Speicher_Typ_3) & " (" & MySprache(My.Settings.Beschriftung_Elektrospeichertyp_2) & ")"
                End Select
            Case 3 : Return MySprache(My.Settings.Beschriftung_Speicher_Typ_4)
        End Select
    End Function

    ''' <summary>
    ''' Every path returns, so no pre-set result is needed. Code 0 gives the
    ''' Aufstellung_unbeheizte_Bereich label, and every other value, negative ones included, goes to
    ''' Case Else.
    ''' </summary>
    Public Function String_Warmwasser_Speicher_Zone(ByVal Wert As Single) As String

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich)
            ' Builds the text from the number itself and the zone's Bezeichnung; for example, Wert
            ' = 3 gives "Zone 3 - " followed by VB_Zonen(3).Bezeichnung. The Single serves as the
            ' index into VB_Zonen, so a nonzero code must be a valid index there.
            Case Else : Return "Zone " & Wert & " - " & VB_Zonen(Wert).Bezeichnung

        End Select

    End Function

    ''' <summary>
    ''' Four codes, 0 to 3, each select one of four Zeit_ labels in order; other codes give "".
    ''' </summary>
    Public Function String_Warmwasser_Indirekt_beheizter_Speicher_Baujahr(ByVal Wert As Single) As String

        String_Warmwasser_Indirekt_beheizter_Speicher_Baujahr = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Zeit_bis_1978)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Zeit_1978_bis_1986)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Zeit_1987_bis_1994)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Zeit_nach_1994)
        End Select
    End Function

    ''' <summary>
    ''' Three codes, 0 to 2, select three Zeit_ labels. The label for code 2 is the same setting
    ''' that code 3 selects in String_Warmwasser_Indirekt_beheizter_Speicher_Baujahr and code 2
    ''' selects in String_Warmwasser_Gasbeheizter_Speicher_Baujahr.
    ''' </summary>
    Public Function String_Warmwasser_Elektrisch_beheizter_Speicher_Baujahr(ByVal Wert As Single) As String

        String_Warmwasser_Elektrisch_beheizter_Speicher_Baujahr = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Zeit_bis_1989)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Zeit_1989_bis_1994)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Zeit_nach_1994)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 select three Zeit_ labels; the first two are read nowhere else in this module.
    ''' </summary>
    Public Function String_Warmwasser_Gasbeheizter_Speicher_Baujahr(ByVal Wert As Single) As String

        String_Warmwasser_Gasbeheizter_Speicher_Baujahr = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Zeit_bis_1985)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Zeit_1985_bis_1994)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Zeit_nach_1994)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Speicher_Aufstellung labels 1 and 2; other codes give "".
    ''' </summary>
    Public Function String_Warmwasser_Speicher_Aufstellung(ByVal Wert As Single) As String

        String_Warmwasser_Speicher_Aufstellung = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Speicher_Aufstellung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Speicher_Aufstellung_2)
        End Select
    End Function
    ''' <summary>
    ''' Codes 0 and 1 give Elektrospeichertyp labels 1 and 2, the same texts
    ''' String_Warmwasser_Speicher_Typ puts in parentheses when Wert1 is 2.
    ''' </summary>
    Public Function String_Warmwasser_Elektrisch_beheizter_Speicher_Typ(ByVal Wert As Single) As String

        String_Warmwasser_Elektrisch_beheizter_Speicher_Typ = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Elektrospeichertyp_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Elektrospeichertyp_2)
        End Select
    End Function
    ''' <summary>
    ''' Codes 0 and 1 select solar system type labels 1 and 2. The heating version accepts only
    ''' code 0 and maps it to label 3.
    ''' </summary>
    Public Function String_Warmwasser_Solar_Anlagenart(ByVal Wert As Single) As String
        ' Any code other than 0 or 1 leaves this pre-set "" as the result.
        String_Warmwasser_Solar_Anlagenart = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Solar_Anlagenart_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Solar_Anlagenart_2)
        End Select
    End Function
    ''' <summary>
    ''' Codes 0 and 1 give Solar_Kollektortyp labels 1 and 2; String_Heizung_Solar_Kollektortyp
    ''' returns the same for every input.
    ''' </summary>
    Public Function String_Warmwasser_Solar_Kollektortyp(ByVal Wert As Single) As String

        String_Warmwasser_Solar_Kollektortyp = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Solar_Kollektortyp_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Solar_Kollektortyp_2)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 select three Zeit_ labels, the same settings in the same order as
    ''' String_Heizung_Solar_Baujahr.
    ''' </summary>
    Public Function String_Warmwasser_Solar_Baujahr(ByVal Wert As Single) As String

        String_Warmwasser_Solar_Baujahr = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Zeit_bis_1990)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Zeit_1990_bis_1998)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Zeit_nach_1998)
        End Select
    End Function
    ''' <summary>
    ''' The code equals the setting suffix; for example, 23 gives Beschriftung_Erzeugertyp_23. The
    ''' codes are not contiguous: 0, 15 to 19, 26 to 29, 40 to 59, 62 to 99, 101 to 124 and anything
    ''' above 129 match no Case and give "". Compared with String_Heizung_Erzeuger_Typ, codes 60 and
    ''' 61 exist only here.
    ''' </summary>
    Public Function String_Warmwasser_Erzeuger_Typ(ByVal Wert As Single) As String
        String_Warmwasser_Erzeuger_Typ = ""

        Select Case Wert
            Case 1 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_1)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_2)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_3)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_4)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_5)
            Case 6 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_6)
            Case 7 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_7)
            Case 8 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_8)
            Case 9 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_9)
            Case 10 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_10)
            Case 11 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_11)
            Case 12 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_12)
            Case 13 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_13)
            Case 14 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_14)
            Case 20 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_20)
            Case 21 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_21)
            Case 22 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_22)
            Case 23 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_23)
            Case 24 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_24)
            Case 25 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_25)
            Case 30 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_30)
            Case 31 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_31)
            Case 32 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_32)
            Case 33 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_33)
            Case 34 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_34)
            Case 35 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_35)
            Case 36 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_36)
            Case 37 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_37)
            Case 38 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_38)
            Case 39 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_39)
            Case 60 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_60)
            Case 61 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_61)
            Case 100 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_100)
            Case 125 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_125)
            Case 126 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_126)
            Case 127 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_127)
            Case 128 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_128)
            Case 129 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_129)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 give Gleicher_Erzeuger labels 1 to 3, the same mapping as
    ''' String_Heizung_Gleicher_Erzeuger_Warmwasser.
    ''' </summary>
    Public Function String_Warmwasser_Gleicher_Erzeuger_Heizung(ByVal Wert As Single) As String
        String_Warmwasser_Gleicher_Erzeuger_Heizung = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_3)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Fernwaerme_Hausstation labels 1 to 4, the same as
    ''' String_Heizung_Erzeuger_Fernwaerme_Hausstation.
    ''' </summary>
    Public Function String_Warmwasser_Erzeuger_Fernwaerme_Art_Hausstation(ByVal Wert As Single) As String
        String_Warmwasser_Erzeuger_Fernwaerme_Art_Hausstation = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Fernwaerme_Daemmklasse labels 1 to 4, the same as
    ''' String_Heizung_Erzeuger_Fernwaerme_Daemmklasse.
    ''' </summary>
    Public Function String_Warmwasser_Erzeuger_Fernwaerme_Daemmklasse(ByVal Wert As Single) As String
        String_Warmwasser_Erzeuger_Fernwaerme_Daemmklasse = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_4)
        End Select
    End Function

    ''' <summary>
    ''' Code 0 gives the innerhalb_thermische_Huelle label and code 1 the
    ''' ausserhalb_thermische_Huelle label; other codes give "".
    ''' </summary>
    Public Function String_Warmwasser_Erzeuger_Fernwaerme_Hausstation_Aufstellung(ByVal Wert As Single) As String
        String_Warmwasser_Erzeuger_Fernwaerme_Hausstation_Aufstellung = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle)
            Case 1 : Return MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle)
        End Select
    End Function

    ''' <summary>
    ''' Code 0 gives the innerhalb_Hauszentrale label and code 1 the ausserhalb_Hauszentrale label.
    ''' The heating function with the matching name reads different settings, the
    ''' Vorlauftemperaturregelung labels.
    ''' </summary>
    Public Function String_Warmwasser_Erzeuger_Fernwaerme_Vorlauftemperaturregelung(ByVal Wert As Single) As String
        String_Warmwasser_Erzeuger_Fernwaerme_Vorlauftemperaturregelung = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_innerhalb_Hauszentrale)
            Case 1 : Return MySprache(My.Settings.Beschriftung_ausserhalb_Hauszentrale)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 give Erzeuger_WP_Betriebsmodus labels 1 to 3. The heating version differs only
    ''' for code 0, which gives label 4 there.
    ''' </summary>
    Public Function String_Warmwasser_Erzeuger_WP_Betriebsmodus(ByVal Wert As Single) As String
        String_Warmwasser_Erzeuger_WP_Betriebsmodus = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_3)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Erzeuger_WP_Baujahr labels 1 to 4; the heating version reads the separate
    ''' Waermepumpe_Baujahr settings instead.
    ''' </summary>
    Public Function String_Warmwasser_Erzeuger_WP_Baujahr(ByVal Wert As Single) As String
        String_Warmwasser_Erzeuger_WP_Baujahr = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Baujahr_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Baujahr_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Baujahr_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Baujahr_4)
        End Select
    End Function

    ''' <summary>
    ''' Gives the same result as String_Warmwasser_Speicher_Zone for every code: 0 gives the
    ''' Aufstellung_unbeheizte_Bereich label, and any other value is looked up in VB_Zonen.
    ''' </summary>
    Public Function String_Warmwasser_Erzeuger_Zone(ByVal Wert As Single) As String

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich)
            ' For example, Wert = 1 gives "Zone 1 - " and the Bezeichnung of VB_Zonen(1); the code
            ' must be a valid VB_Zonen index.
            Case Else : Return "Zone " & Wert & " - " & VB_Zonen(Wert).Bezeichnung

        End Select

    End Function

#End Region

#Region "Bereich Heizung"

    ''' <summary>
    ''' Both Boolean cases are listed, so the result is always the fixed text "Ja" or "Nein" and
    ''' never the pre-set "".
    ''' </summary>
    Public Function String_Heizung_Ja_Nein(ByVal Wert As Boolean) As String
        String_Heizung_Ja_Nein = ""

        Select Case Wert
            Case False : Return "Nein"
            Case True : Return "Ja"
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Heizkreisanordnung labels 1 to 4; String_Heizung_Heizkreisanordnung_3 uses
    ''' only the first two.
    ''' </summary>
    Public Function String_Heizung_Heizkreisanordnung_1(ByVal Wert As Single) As String
        String_Heizung_Heizkreisanordnung_1 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Heizkreisanordnung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Heizkreisanordnung_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Heizkreisanordnung_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Heizkreisanordnung_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 5 give Regelung_Art labels 1 to 6, but code 6 jumps to Regelung_Art_13, so the
    ''' suffix is code plus one only up to 5.
    ''' </summary>
    Public Function String_Heizung_Regelung_Art_1(ByVal Wert As Single) As String
        String_Heizung_Regelung_Art_1 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_5)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_6)
            Case 6 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_13)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Einzelraumregelsystem_HK labels 1 to 4; other codes give "".
    ''' </summary>
    Public Function String_Heizung_Einzelraumregelsystem(ByVal Wert As Single) As String
        String_Heizung_Einzelraumregelsystem = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 give Antriebe_Art labels 1 to 3; other codes give "".
    ''' </summary>
    Public Function String_Heizung_Antriebe_Art(ByVal Wert As Single) As String
        String_Heizung_Antriebe_Art = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Antriebe_Art_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Antriebe_Art_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Antriebe_Art_3)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Waermetraegermedium labels 1 and 2.
    ''' </summary>
    Public Function String_Heizung_Waermetraegermedium_2(ByVal Wert As Single) As String
        String_Heizung_Waermetraegermedium_2 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Waermetraegermedium_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Waermetraegermedium_2)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 4 give Flaechenheizung_System labels 1 to 5; code 5 and above give "".
    ''' </summary>
    Public Function String_Heizung_Flaechenheizung_System_2(ByVal Wert As Single) As String
        String_Heizung_Flaechenheizung_System_2 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Flaechenheizung_System_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Flaechenheizung_System_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Flaechenheizung_System_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Flaechenheizung_System_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Flaechenheizung_System_5)
        End Select
    End Function

    ''' <summary>
    ''' Wert1 decides which of the other two codes is read: with Wert1 = 0 only Wert2 counts, and
    ''' with Wert1 = 1 only Wert3. For example, Wert1 = 1, Wert2 = 7 and Wert3 = 0 give the
    ''' Regelung_Art_10 label, because Wert2 is ignored. Any other Wert1 gives "".
    ''' </summary>
    Public Function String_Heizung_Regelung_Art_2(ByVal Wert1 As Single, ByVal Wert2 As Single, ByVal Wert3 As Single) As String
        String_Heizung_Regelung_Art_2 = ""

        Select Case Wert1
            Case 0
                ' The Wert2 codes do not follow the label numbers. Code 0 gives the ungeregelt
                ' label, and codes 1 to 8 map to Regelung_Art labels 1, 8, 2, 9, 5, 11, 12 and 13
                ' in that order.
                Select Case Wert2
                    Case 0 : Return MySprache(My.Settings.Beschriftung_ungeregelt)
                    Case 1 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_1)
                    Case 2 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_8)
                    Case 3 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_2)
                    Case 4 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_9)
                    Case 5 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_5)
                    Case 6 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_11)
                    Case 7 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_12)
                    Case 8 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_13)
                End Select

            Case 1
                ' Only Wert3 codes 0 and 1 are known here; an unknown Wert3 ends both Select
                ' blocks without a return, giving "".
                Select Case Wert3
                    Case 0 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_10)
                    Case 1 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_5)
                End Select
        End Select

    End Function

    ''' <summary>
    ''' Codes 0 to 2 give Daemmung_Art labels 1 to 3; other codes give "".
    ''' </summary>
    Public Function String_Heizung_Daemmung_Art_2(ByVal Wert As Single) As String
        String_Heizung_Daemmung_Art_2 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Daemmung_Art_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Daemmung_Art_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Daemmung_Art_3)
        End Select
    End Function

    ''' <summary>
    ''' Only codes 0 and 1 are known here, giving Heizkreisanordnung labels 1 and 2. Codes 2 and 3,
    ''' which String_Heizung_Heizkreisanordnung_1 accepts, give "".
    ''' </summary>
    Public Function String_Heizung_Heizkreisanordnung_3(ByVal Wert As Single) As String
        String_Heizung_Heizkreisanordnung_3 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Heizkreisanordnung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Heizkreisanordnung_2)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Elektroheizung_Art labels 1 and 2.
    ''' </summary>
    Public Function String_Heizung_Elektroheizung_Art_3(ByVal Wert As Single) As String
        String_Heizung_Elektroheizung_Art_3 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Elektroheizung_Art_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Elektroheizung_Art_2)
        End Select
    End Function

    ''' <summary>
    ''' Same two-level shape as String_Heizung_Regelung_Art_2. Wert1 = 0 reads Wert2, which selects
    ''' Regelung_Art_Direktheizung label 1 or 2; Wert1 = 1 reads Wert3. For example, Wert1 = 1 and
    ''' Wert3 = 2 give the Regelung_Art_Speicherheizung_3 label.
    ''' </summary>
    Public Function String_Heizung_Regelung_Art_3(ByVal Wert1 As Single, ByVal Wert2 As Single, ByVal Wert3 As Single) As String
        String_Heizung_Regelung_Art_3 = ""

        Select Case Wert1
            Case 0
                Select Case Wert2
                    Case 0 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_Direktheizung_1)
                    Case 1 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_Direktheizung_2)
                End Select
            Case 1
                Select Case Wert3
                    ' Wert3 code 0 uses the shared ungeregelt label rather than a numbered
                    ' Speicherheizung setting, so codes 1 and 2 keep suffixes 2 and 3.
                    Case 0 : Return MySprache(My.Settings.Beschriftung_ungeregelt)
                    Case 1 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_Speicherheizung_2)
                    Case 2 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_Speicherheizung_3)
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Luftheizung_Art labels 1 to 4; other codes give "".
    ''' </summary>
    Public Function String_Heizung_Luftheizung_Art_4(ByVal Wert As Single) As String
        String_Heizung_Luftheizung_Art_4 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Luftheizung_Art_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Luftheizung_Art_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Luftheizung_Art_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Luftheizung_Art_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Regelguete labels 1 and 2.
    ''' </summary>
    Public Function String_Heizung_Regelguete_4(ByVal Wert As Single) As String
        String_Heizung_Regelguete_4 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Regelguete_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Regelguete_2)
        End Select
    End Function

    ''' <summary>
    ''' Code 0 gives the Warmluftheizung label, while codes 1 to 3 give Hallenheizung_Art labels 2
    ''' to 4; no Hallenheizung_Art_1 setting is read here.
    ''' </summary>
    Public Function String_Heizung_Hallenheizung_Art_5(ByVal Wert As Single) As String
        String_Heizung_Hallenheizung_Art_5 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Warmluftheizung)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Hallenheizung_Art_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Hallenheizung_Art_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Hallenheizung_Art_4)
        End Select
    End Function


    ''' <summary>
    ''' Code 0 gives the ungeregelt label and code 1 the Regelung_Art_10 label. Codes 2 to 5 give
    ''' Regelung_Art labels 3 to 6, so the suffix is code plus one only from code 2 on.
    ''' </summary>
    Public Function String_Heizung_Regelung_Art_5(ByVal Wert As Single) As String
        String_Heizung_Regelung_Art_5 = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_ungeregelt)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_10)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_5)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Regelung_Art_6)
        End Select
    End Function

#Region "Verteilung"

    ''' <summary>
    ''' Returns fixed text rather than settings: a Roman numeral, a space and a German type name;
    ''' for example, code 2 gives "III Steigestrangtyp". The + joins literal strings, and codes
    ''' above 3 give "".
    ''' </summary>
    Public Function String_Heizung_Verteilung_Art(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Art = ""

        Select Case Wert
            Case 0 : Return ("I" + " " + "Etagenringtyp")
            Case 1 : Return ("II" + " " + "Etagenverteilertyp")
            Case 2 : Return ("III" + " " + "Steigestrangtyp")
            Case 3 : Return ("IV" + " " + "Strahlungs- und Luftheizung")
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 4 give Verteilung_HZ_Gruppe labels 1 to 5. These settings are separate from the
    ''' Verteilung_Gruppe labels of the hot water functions.
    ''' </summary>
    Public Function String_Heizung_Verteilung_Gruppe(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Gruppe = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_5)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 give Netzform labels 1 to 3; other codes give "".
    ''' </summary>
    Public Function String_Heizung_Verteilung_Netzform(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Netzform = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Netzform_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Netzform_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Netzform_3)
        End Select
    End Function

    ''' <summary>
    ''' The labels are offset: codes 0 to 4 give hydraulischer_Abgleich labels 3 to 7, so code 2
    ''' gives Beschriftung_hydraulischer_Abgleich_5. Labels 1 and 2 are not read by this function.
    ''' </summary>
    Public Function String_Heizung_Verteilung_hydraulischer_Abgleich(ByVal Wert As Single) As String
        String_Heizung_Verteilung_hydraulischer_Abgleich = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_3)
            Case 1 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_4)
            Case 2 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_5)
            Case 3 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_6)
            Case 4 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_7)
        End Select
    End Function
    ''' <summary>
    ''' Codes 0 to 4 give hydraulischer_Abgleich_Zwei_Rohr_System labels 1 to 5, without the offset
    ''' used by String_Heizung_Verteilung_hydraulischer_Abgleich.
    ''' </summary>
    Public Function String_Heizung_Verteilung_hydraulischer_Abgleich_Zwei_Rohr_System(ByVal Wert As Single) As String
        String_Heizung_Verteilung_hydraulischer_Abgleich_Zwei_Rohr_System = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_5)
        End Select
    End Function
    ''' <summary>
    ''' Codes 0 to 4 give hydraulischer_Abgleich_Ein_Rohr_System labels 1 to 5, the same shape as
    ''' the Zwei_Rohr_System function.
    ''' </summary>
    Public Function String_Heizung_Verteilung_hydraulischer_Abgleich_Ein_Rohr_System(ByVal Wert As Single) As String
        String_Heizung_Verteilung_hydraulischer_Abgleich_Ein_Rohr_System = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_5)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Anzahl_Heizkoerper labels 1 and 2; other codes give "".
    ''' </summary>
    Public Function String_Heizung_Verteilung_hydraulischer_Anzahl_Heizkoerper(ByVal Wert As Single) As String
        String_Heizung_Verteilung_hydraulischer_Anzahl_Heizkoerper = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Anzahl_Heizkoerper_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Anzahl_Heizkoerper_2)
        End Select
    End Function

    ''' <summary>
    ''' Same settings and mapping as String_Warmwasser_Verteilleitungen_Typ: codes 0 to 3 give
    ''' Verteilleitungen labels 1 to 4.
    ''' </summary>
    Public Function String_Heizung_Verteilung_Verteilleitungen(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Verteilleitungen = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_4)
        End Select
    End Function


    ''' <summary>
    ''' Codes 0 to 2 give Verteilleitungen_Zone labels 1 to 3. Unlike the Zone functions, this one
    ''' does not read VB_Zonen.
    ''' </summary>
    Public Function String_Heizung_Verteilung_Verteilleitungen_Zone(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Verteilleitungen_Zone = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_Zone_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_Zone_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Verteilleitungen_Zone_3)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 10 give Strangleitungen labels 1 to 11, the same mapping as
    ''' String_Warmwasser_Strangleitungen_Typ.
    ''' </summary>
    Public Function String_Heizung_Verteilung_Strangleitungen(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Strangleitungen = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_5)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_6)
            Case 6 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_7)
            Case 7 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_8)
            Case 8 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_9)
            Case 9 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_10)
            Case 10 : Return MySprache(My.Settings.Beschriftung_Strangleitungen_11)
        End Select
    End Function
    ''' <summary>
    ''' Reads the Stichleitungen settings, not settings named Anbindeleitungen. Codes 0 to 7 give
    ''' labels 1 to 8, exactly as String_Warmwasser_Stichleitungen_Typ does.
    ''' </summary>
    Public Function String_Heizung_Verteilung_Anbindeleitungen(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Anbindeleitungen = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_4)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_5)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_6)
            Case 6 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_7)
            Case 7 : Return MySprache(My.Settings.Beschriftung_Stichleitungen_8)
        End Select
    End Function
    ''' <summary>
    ''' Codes 0 and 1 give Auslegung_Heizungspumpe labels 1 and 2.
    ''' </summary>
    Public Function String_Heizung_Verteilung_Auslegung_Heizungspumpe(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Auslegung_Heizungspumpe = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Auslegung_Heizungspumpe_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Auslegung_Heizungspumpe_2)
        End Select
    End Function

    ''' <summary>
    ''' Code 0 gives the shared ungeregelt label, and codes 1 and 2 give Pumpenregelung labels 2 and
    ''' 3.
    ''' </summary>
    Public Function String_Heizung_Verteilung_Pumpenregelung(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Pumpenregelung = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_ungeregelt)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Pumpenregelung_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Pumpenregelung_3)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 give Pumpenmanagement labels 1 to 3; other codes give "".
    ''' </summary>
    Public Function String_Heizung_Verteilung_Pumpenmanagement(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Pumpenmanagement = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Pumpenmanagement_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Pumpenmanagement_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Pumpenmanagement_3)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give intermittierende_Betriebsweise labels 1 and 2.
    ''' </summary>
    Public Function String_Heizung_Verteilung_Intermittierende_Betriebsweise(ByVal Wert As Single) As String
        String_Heizung_Verteilung_Intermittierende_Betriebsweise = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise_2)
        End Select
    End Function

#End Region

    ''' <summary>
    ''' Identical to String_Warmwasser_Speicher_Zone: code 0 gives the
    ''' Aufstellung_unbeheizte_Bereich label, and every other value is formatted with its VB_Zonen
    ''' entry.
    ''' </summary>
    Public Function String_Heizung_Speicher_Zone(ByVal Wert As Single) As String

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich)
            ' For example, Wert = 2 gives "Zone 2 - " followed by VB_Zonen(2).Bezeichnung.
            Case Else : Return "Zone " & Wert & " - " & VB_Zonen(Wert).Bezeichnung

        End Select

    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Speichertyp_Hz labels 1 and 2.
    ''' </summary>
    Public Function String_Heizung_Speicher_Typ(ByVal Wert As Single) As String
        String_Heizung_Speicher_Typ = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Speichertyp_Hz_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Speichertyp_Hz_2)
        End Select
    End Function

    ''' <summary>
    ''' Solar_Anlagenart label 3 is returned only here; String_Warmwasser_Solar_Anlagenart never
    ''' reads it.
    ''' </summary>
    Public Function String_Heizung_Solar_Anlagenart(ByVal Wert As Single) As String
        String_Heizung_Solar_Anlagenart = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Solar_Anlagenart_3)
        End Select
    End Function

    ''' <summary>
    ''' Same as String_Warmwasser_Solar_Kollektortyp: codes 0 and 1 give Solar_Kollektortyp labels 1
    ''' and 2.
    ''' </summary>
    Public Function String_Heizung_Solar_Kollektortyp(ByVal Wert As Single) As String
        String_Heizung_Solar_Kollektortyp = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Solar_Kollektortyp_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Solar_Kollektortyp_2)
        End Select
    End Function

    ''' <summary>
    ''' Same settings in the same order as String_Warmwasser_Solar_Baujahr: codes 0 to 2 give three
    ''' Zeit_ labels.
    ''' </summary>
    Public Function String_Heizung_Solar_Baujahr(ByVal Wert As Single) As String
        String_Heizung_Solar_Baujahr = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Zeit_bis_1990)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Zeit_1990_bis_1998)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Zeit_nach_1998)
        End Select
    End Function

    ''' <summary>
    ''' As in String_Warmwasser_Erzeuger_Typ, the code equals the setting suffix; for example, 52
    ''' gives Beschriftung_Erzeugertyp_52. Known codes are 1 to 16, 20 to 25, 30 to 44, 50 to 57, 62
    ''' to 64, 75 to 77, 80 to 82, 85, 100 and 125 to 135. All others give "", including 0 and the
    ''' codes 60 and 61 that the hot water version knows.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_Typ(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_Typ = ""

        Select Case Wert
            Case 1 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_1)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_2)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_3)
            Case 4 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_4)
            Case 5 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_5)
            Case 6 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_6)
            Case 7 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_7)
            Case 8 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_8)
            Case 9 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_9)
            Case 10 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_10)
            Case 11 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_11)
            Case 12 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_12)
            Case 13 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_13)
            Case 14 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_14)
            Case 15 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_15)
            Case 16 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_16)
            Case 20 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_20)
            Case 21 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_21)
            Case 22 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_22)
            Case 23 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_23)
            Case 24 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_24)
            Case 25 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_25)
            Case 30 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_30)
            Case 31 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_31)
            Case 32 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_32)
            Case 33 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_33)
            Case 34 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_34)
            Case 35 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_35)
            Case 36 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_36)
            Case 37 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_37)
            Case 38 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_38)
            Case 39 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_39)
            Case 40 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_40)
            Case 41 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_41)
            Case 42 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_42)
            Case 43 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_43)
            Case 44 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_44)
            Case 50 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_50)
            Case 51 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_51)
            Case 52 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_52)
            Case 53 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_53)
            Case 54 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_54)
            Case 55 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_55)
            Case 56 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_56)
            Case 57 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_57)
            Case 62 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_62)
            Case 63 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_63)
            Case 64 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_64)
            Case 75 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_75)
            Case 76 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_76)
            Case 77 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_77)
            Case 80 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_80)
            Case 81 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_81)
            Case 82 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_82)
            Case 85 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_85)
            Case 100 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_100)
            Case 125 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_125)
            Case 126 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_126)
            Case 127 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_127)
            Case 128 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_128)
            Case 129 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_129)
            Case 130 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_130)
            Case 131 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_131)
            Case 132 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_132)
            Case 133 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_133)
            Case 134 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_134)
            Case 135 : Return MySprache(My.Settings.Beschriftung_Erzeugertyp_135)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 give Gleicher_Erzeuger labels 1 to 3, the same as
    ''' String_Warmwasser_Gleicher_Erzeuger_Heizung.
    ''' </summary>
    Public Function String_Heizung_Gleicher_Erzeuger_Warmwasser(ByVal Wert As Single) As String
        String_Heizung_Gleicher_Erzeuger_Warmwasser = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_3)
        End Select
    End Function

    ''' <summary>
    ''' Identical to the other VB_Zonen-based Zone functions: 0 gives the
    ''' Aufstellung_unbeheizte_Bereich label, and any other value is looked up in VB_Zonen and must
    ''' be a valid index.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_Zone(ByVal Wert As Single) As String

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich)
            ' & turns the Single into text, so Wert = 4 prints as "Zone 4 - " before the zone's
            ' Bezeichnung.
            Case Else : Return "Zone " & Wert & " - " & VB_Zonen(Wert).Bezeichnung

        End Select

    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Fernwaerme_Hausstation labels 1 to 4, matching the hot water version.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_Fernwaerme_Hausstation(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_Fernwaerme_Hausstation = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Fernwaerme_Daemmklasse labels 1 to 4, matching the hot water version.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_Fernwaerme_Daemmklasse(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_Fernwaerme_Daemmklasse = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Hausuebergabestation labels 1 and 2.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_Fernwaerme_Hausuebergabestation(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_Fernwaerme_Hausuebergabestation = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Hausuebergabestation_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Hausuebergabestation_2)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Vorlauftemperaturregelung labels 1 and 2, not the Hauszentrale labels of
    ''' the hot water function with the matching name.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_Fernwaerme_Vorlauftemperaturregelung(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_Fernwaerme_Vorlauftemperaturregelung = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Vorlauftemperaturregelung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Vorlauftemperaturregelung_2)
        End Select
    End Function

    ''' <summary>
    ''' Code 0 maps to Erzeuger_WP_Betriebsmodus label 4, while codes 1 and 2 keep labels 2 and 3;
    ''' label 1 is read only by the hot water version.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_WP_Betriebsmodus(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_WP_Betriebsmodus = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_4)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_3)
        End Select
    End Function
    ''' <summary>
    ''' The code here is not a running index: only the values 10, 12, 15 and 0 are known, giving
    ''' Heizgrenztemperatur labels 1, 2, 3 and 4. Values such as 11 or 14 give "".
    ''' </summary>
    Public Function String_Heizung_Erzeuger_WP_Heizgrenztemperatur(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_WP_Heizgrenztemperatur = ""

        Select Case Wert
            Case 10 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_1)
            Case 12 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_2)
            Case 15 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_3)
            ' Listing 0 last does not change the result, because each Case tests a distinct value.
            Case 0 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_4)
        End Select

    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Waermepumpe_Baujahr labels 1 to 4; other codes give "".
    ''' </summary>
    Public Function String_Heizung_Erzeuger_WP_Baujahr(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_WP_Baujahr = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_4)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Waermepumpe_Warmeverteilsystem labels 1 and 2.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_WP_Warmeverteilsystem(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_WP_Warmeverteilsystem = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Warmeverteilsystem_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Warmeverteilsystem_2)
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 and 1 give Waermepumpe_Eigenschaften_Flaechenheizung labels 1 and 2.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_WP_Flaechenheizung(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_WP_Flaechenheizung = ""
        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_2)
        End Select
    End Function
    ''' <summary>
    ''' The code is the value itself: 10, 20 or 30 returns that number with the unit cm as fixed
    ''' text, not through MySprache. Any other value, such as 15, gives "" rather than being
    ''' formatted.
    ''' </summary>
    Public Function String_Heizung_Erzeuger_WP_Verlegeabstand(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_WP_Verlegeabstand = ""
        Select Case Wert
            Case 10 : Return "10 cm"
            Case 20 : Return "20 cm"
            Case 30 : Return "30 cm"
        End Select
    End Function


    ''' <summary>
    ''' Same pattern as String_Heizung_Erzeuger_WP_Verlegeabstand: only 5, 10, 15 and 20 become
    ''' fixed text with the unit l/kW, so, for example, 12.5 gives "".
    ''' </summary>
    Public Function String_Heizung_Erzeuger_WP_Wassergehalt(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_WP_Wassergehalt = ""

        Select Case Wert
            Case 5 : Return "5 l/kW"
            Case 10 : Return "10 l/kW"
            Case 15 : Return "15 l/kW"
            Case 20 : Return "20 l/kW"
        End Select

    End Function

    ''' <summary>
    ''' Codes 0 to 3 give Waermepumpe_Betriebsart labels 1 to 4; other codes give "".
    ''' </summary>
    Public Function String_Heizung_Erzeuger_WP_Betriebsart(ByVal Wert As Single) As String
        String_Heizung_Erzeuger_WP_Betriebsart = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_1)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_2)
            Case 2 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_3)
            Case 3 : Return MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_4)
        End Select

    End Function

#End Region

#Region "Bereich RLT"

#Region "WLA"

    ''' <summary>
    ''' Known codes start at 1 and skip values: 1, 4 and 5 give WLA_Anlagentyp labels with the same
    ''' suffix, while 0, 2 and 3 give "".
    ''' </summary>
    Public Function String_WLA_Anlagentyp(ByVal Wert As Single) As String
        String_WLA_Anlagentyp = ""

        Select Case Wert
            Case 1 : Return MySprache(My.Settings.Beschriftung_WLA_Anlagentyp_1)
            Case 4 : Return MySprache(My.Settings.Beschriftung_WLA_Anlagentyp_4)
            Case 5 : Return MySprache(My.Settings.Beschriftung_WLA_Anlagentyp_5)
        End Select
    End Function

    ''' <summary>
    ''' Codes 1 and 2 give the WLA_1_AC and WLA_1_DC labels; code 0 gives "".
    ''' </summary>
    Public Function String_WLA_Ventilatortyp(ByVal Wert As Single) As String
        String_WLA_Ventilatortyp = ""

        Select Case Wert
            Case 1 : Return MySprache(My.Settings.Beschriftung_WLA_1_AC)
            Case 2 : Return MySprache(My.Settings.Beschriftung_WLA_1_DC)
        End Select
    End Function

    ''' <summary>
    ''' Codes 1 to 3 give WLA_1_Betriebsart labels 1 to 3, so the code equals the suffix here.
    ''' </summary>
    Public Function String_WLA_Betriebsart(ByVal Wert As Single) As String
        String_WLA_Betriebsart = ""

        Select Case Wert
            Case 1 : Return MySprache(My.Settings.Beschriftung_WLA_1_Betriebsart_1)
            Case 2 : Return MySprache(My.Settings.Beschriftung_WLA_1_Betriebsart_2)
            Case 3 : Return MySprache(My.Settings.Beschriftung_WLA_1_Betriebsart_3)
        End Select
    End Function

    ''' <summary>
    ''' Codes 1 and 2 give WLA_1_Baujahr labels 1 and 2; code 0 gives "".
    ''' </summary>
    Public Function String_WLA_Baujahr(ByVal Wert As Single) As String
        String_WLA_Baujahr = ""

        Select Case Wert
            Case 1 : Return MySprache(My.Settings.Beschriftung_WLA_1_Baujahr_1)
            Case 2 : Return MySprache(My.Settings.Beschriftung_WLA_1_Baujahr_2)
        End Select
    End Function

#End Region

#End Region

#Region "Bereich Klima"

    ''' <summary>
    ''' Takes an Integer rather than a Single, like the other Klima functions. Code 0 gives the
    ''' Erzeuger_Aktive_Kuehlung label, code 1 the Erzeuger_Passive_Kuehlung label, and other codes
    ''' give "".
    ''' </summary>
    Public Function String_Klima_Anlagentyp(ByVal Wert As Integer) As String
        String_Klima_Anlagentyp = ""

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Erzeuger_Aktive_Kuehlung)
            Case 1 : Return MySprache(My.Settings.Beschriftung_Erzeuger_Passive_Kuehlung)
        End Select
    End Function

    ''' <summary>
    ''' Unlike the other Zone functions, this one does not read VB_Zonen. Code 0 gives the
    ''' Aufstellung_unbeheizte_Bereich label and every other value the Aufstellung_beheizter_Bereich
    ''' label, so it never returns "".
    ''' </summary>
    Public Function String_Klima_Zone(ByVal Wert As Integer) As String

        Select Case Wert
            Case 0 : Return MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich)
            Case Else : Return MySprache(My.Settings.Beschriftung_Aufstellung_beheizter_Bereich)
        End Select
    End Function

    ''' <summary>
    ''' Returns fixed German period texts. Code 0 is the most recent period, each higher code an
    ''' older one, and code 5 the oldest; codes 6 and above give "".
    ''' </summary>
    Public Function String_Klima_Baujahr(ByVal Wert As Integer) As String
        String_Klima_Baujahr = ""
        Select Case Wert
            Case 0 : Return "nach 2016"
            Case 1 : Return "ab 2011 bis 2015"
            Case 2 : Return "ab 1991 bis 2010"
            Case 3 : Return "ab 1986 bis 1990"
            Case 4 : Return "ab 1981 bis 1985"
            Case 5 : Return "bis 1980"
        End Select
    End Function

    ''' <summary>
    ''' Returns fixed German texts for seven codes, 0 to 6. Codes 4 and 5 differ only in their
    ''' parenthetical note, and other codes give "".
    ''' </summary>
    Public Function String_Klima_Uebergabe_Art(ByVal Wert As Integer) As String
        String_Klima_Uebergabe_Art = ""

        Select Case Wert
            Case 0 : Return "Decke"
            Case 1 : Return "Fußboden"
            Case 2 : Return "Heizkörper"
            Case 3 : Return "Ventilatorkonvektor"
            Case 4 : Return "Lüftungssystem (ohne Kühlgrenze)"
            Case 5 : Return "Lüftungssystem (mit Kühlgrenze 20°C)"
            Case 6 : Return "Umluftverdampfer"
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 4 give water-based texts that differ only in the pair of temperatures in
    ''' parentheses. Code 5 gives an air-based text, code 6 a refrigerant text, and other codes give
    ''' "".
    ''' </summary>
    Public Function String_Klima_Verteilung_Art(ByVal Wert As Integer) As String
        String_Klima_Verteilung_Art = ""

        Select Case Wert
            Case 0 : Return "Wasser - Kaltwasser (6°C/12°C)"
            Case 1 : Return "Wasser - Kaltwasser (8°C/14°C)"
            Case 2 : Return "Wasser - Kaltwasser (14°C/18°C)"
            Case 3 : Return "Wasser - Kaltwasser (16°C/18°C)"
            Case 4 : Return "Wasser - Kaltwasser (18°C/20°C)"
            Case 5 : Return "Luft - Zu-/Abluftsystem"
            Case 6 : Return "Kältemittel - Direktverdampfung"
        End Select
    End Function

    ''' <summary>
    ''' Wert chooses one of two lists and Wert2 the entry in it, so the same Wert2 gives different
    ''' texts. For example, Wert = 0 with Wert2 = 5 gives "Split-Systeme", while Wert = 1 with Wert2
    ''' = 5 gives the last entry of the second list. Wert2 goes up to 7 for Wert 0 but only up to 5
    ''' for Wert 1, and anything else gives "".
    ''' </summary>
    Public Function String_Klima_Kaeltemaschine_Art(ByVal Wert As Integer, ByVal Wert2 As Integer) As String
        String_Klima_Kaeltemaschine_Art = ""

        Select Case Wert
            Case 0
                Select Case Wert2
                    Case 0 : Return "Außenluft-Wasser-Wärmepumpe im Kältemaschinenbetrieb"
                    Case 1 : Return "Abluft-Zuluft-Wärmepumpe im Kältemaschinenbetrieb"
                    Case 2 : Return "Kompressions-Kältemaschine (Vorlauftemperatur 6°C)"
                    Case 3 : Return "Kompressions-Kältemaschine (Vorlauftemperatur 16°C)"
                    Case 4 : Return "Kompaktklimageräte als Fenster- oder Wandklimagerät"
                    Case 5 : Return "Split-Systeme"
                    Case 6 : Return "Multi-Split-Systeme"
                    Case 7 : Return "VRF-Systeme (mit variablem Kältemittelstrom)"
                End Select
            Case 1
                ' When Wert is 1, Wert2 values 6 and 7 end both Select blocks without a return, so
                ' the result is "".
                Select Case Wert2
                    Case 0 : Return "Sole-Wasser-Wärmepumpe"
                    Case 1 : Return "Ventilatorgestützte Nachtlüftung"
                    Case 2 : Return "Erdreich-Zuluft- WÜT ohne Beipass"
                    Case 3 : Return "Erdreich-Zuluft- WÜT mit Beipass"
                    Case 4 : Return "Ventilatorgestützte Nachtlüftung und Erdreich-Zuluft- WÜT ohne Beipass"
                    Case 5 : Return "Ventilatorgestützte Nachtlüftung und Erdreich-Zuluft- WÜT mit Beipass"
                End Select
        End Select

    End Function


#End Region

#End Region


#End Region

End Module
