Imports System
Imports System.Drawing.Bitmap

Module Module_EPass

    Function ExitCodeProcess2025(ByVal Nummer As Integer, ByVal Art As Integer) As String

        Dim Text As String

        Text = ""

        ' Alle Feldbelegungen sind statisch.
        ' Selektiert wird über den Rückgabewert 'ExitCode'.

        Select Case Nummer

            Case 1

            Case Else

        End Select


    End Function

    ''' <summary>
    ''' Turns an exit code of the official print application into German text and, for any code
    ''' other than 0, shows it in a modal critical message box. Codes 0 to 41 have fixed texts;
    ''' anything else, negative codes included, becomes the unknown-error text.
    ''' </summary>
    Function ExitCodeProcess2020(ByVal Nummer As Integer, ByVal Art As Integer) As String

        Dim Text As String

        Text = ""

        ' Alle Feldbelegungen sind statisch.
        ' Selektiert wird über den Rückgabewert 'ExitCode'.

        Select Case Nummer

            ' Code 0 gets a text too, but the display step below never shows it.
            Case 0 'Die Applikation ist ohne Fehler beendet worden
                Text = "Die Applikation ist ohne Fehler beendet worden."

            Case 1 'Ein genereller technischer Fehler ist aufgetreten.
                Text = "Ein genereller technischer Fehler ist aufgetreten."

            Case 2 'Es ist kein Drucker im System installiert.
                Text = "Es ist kein Drucker im System installiert."

            Case 3 'Beim Ermitteln der Registriernummer ist ein Fehler aufgetreten.
                Text = "Beim Ermitteln der Registriernummer ist ein Fehler aufgetreten."

            Case 4 'Beim Öffnen eines PDF-Dokuments ist ein Fehler aufgetreten.
                Text = "Beim Öffnen eines PDF-Dokuments ist ein Fehler aufgetreten."

            Case 5 'Beim Drucken eines PDF-Dokuments ist ein Fehler aufgetreten.
                Text = "Beim Drucken eines PDF-Dokuments ist ein Fehler aufgetreten."

            Case 6 'Eine temporäre Datei konnte nicht erstellt werden
                Text = "Eine temporäre Datei konnte nicht erstellt werden."

            Case 7 'Bei der Validierung der XML-Datei ist ein Fehler aufgetreten.
                Text = "Bei der Validierung der XML-Datei ist ein Fehler aufgetreten."

            Case 8 'Beim Schreiben einer XML-Datei ist ein Fehler aufgetreten.
                Text = "Beim Schreiben einer XML-Datei ist ein Fehler aufgetreten."

            Case 9 'Beim Lesen einer XML-Datei ist ein Fehler aufgetreten.
                Text = "Beim Lesen einer XML-Datei ist ein Fehler aufgetreten."

            Case 10 'Beim Signieren einer XML-Datei ist ein Fehler aufgetreten.
                Text = "Beim Signieren einer XML-Datei ist ein Fehler aufgetreten."

            Case 11 'Es kann keine Verbindung zum DIBt-Server hergestellt werden.
                Text = "Es kann keine Verbindung zum DIBt-Server hergestellt werden."

            Case 12 'Es trat ein Fehler bei der Verarbeitung der Webservice-Antwort des DIBt auf.
                Text = "Es trat ein Fehler bei der Verarbeitung der Webservice-Antwort des DIBt auf."

            Case 13 'Beim Erstellen eines PDF-Dokuments ist ein Fehler aufgetreten.
                Text = "Beim Erstellen eines PDF-Dokuments ist ein Fehler aufgetreten."

            Case 14 'Eine XML-Datei wurde nicht gefunden.
                Text = "Eine XML-Datei wurde nicht gefunden."

            Case 15 'Eine beliebige Eingabedatei wurde nicht gefunden.
                Text = "Eine beliebige Eingabedatei wurde nicht gefunden."

            Case 16 'Beim Öffnen oder Erstellen einer ZIP-Datei kam es zu einem Fehler.
                Text = "Beim Öffnen oder Erstellen einer ZIP-Datei kam es zu einem Fehler."

            Case 17 'Eine Datei konnte nicht kopiert werden.
                Text = "Eine Datei konnte nicht kopiert werden."

            Case 18 'Eine Datei konnte nicht gelöscht werden.
                Text = "Eine Datei konnte nicht gelöscht werden."


            Case 19 'Eine Datei kann nicht überschrieben werden.
                Text = "Eine Datei kann nicht überschrieben werden."


            Case 20 'Ein Verzeichnis kann nicht erstellt werden.
                Text = "Ein Verzeichnis kann nicht erstellt werden."


            Case 21 'Fehler beim Schreiben in eine Datei.
                Text = "Fehler beim Schreiben in eine Datei."


            Case 22 'Fehler beim Lesen einer Datei.
                Text = "Fehler beim Lesen einer Datei."


            Case 23 'Fehler beim Laden der Einstellungen.
                Text = "Fehler beim Laden der Einstellungen."


            Case 24 'Ein interner Befehl konnte nicht ausgeführt werden.
                Text = "Ein interner Befehl konnte nicht ausgeführt werden."


            Case 25 'Eine Funktion oder ein Dateiformat wird nicht unterstützt
                Text = "Eine Funktion oder ein Dateiformat wird nicht unterstützt."


            Case 26 'Es ist kein Übertragungsmodus für die Übermittlung von Kontrolldaten gesetzt.
                Text = "Es ist kein Übertragungsmodus für die Übermittlung von Kontrolldaten gesetzt."


            Case 27 'Fehler im Format einer URL, Datei bzw. nicht unterstütztes Format.
                Text = "Fehler im Format einer URL, Datei bzw. nicht unterstütztes Format."


            Case 28 'Die Signatur der XML-Eingabedatei ist nicht valide oder passt nicht zum Inhalt der Datei.
                Text = "Die Signatur der XML-Eingabedatei ist nicht valide oder passt nicht zum Inhalt der Datei."

            Case 29 'Genereller technischer Fehler im DIBt-System.
                Text = "Genereller technischer Fehler im DIBt-System."

            Case 30 'Angabe Benutzer-ID / Passwort fehlt oder nicht korrekt.
                Text = "Angabe Benutzer-ID / Passwort fehlt oder nicht korrekt."

            Case 31 'Art des Dokumentes fehlt oder nicht korrekt.
                Text = "Art des Dokumentes fehlt oder nicht korrekt."

            Case 32 'Angabe Gebäudeart fehlt oder nicht korrekt.
                Text = "Angabe Gebäudeart fehlt oder nicht korrekt."

            Case 33 'Angabe Bundesland fehlt oder nicht korrekt.
                Text = "Angabe Bundesland fehlt oder nicht korrekt."

            Case 34 'Angabe der Postleitzahl fehlt oder nicht korrekt.
                Text = "Angabe der Postleitzahl fehlt oder nicht korrekt."

            Case 35 'Angabe Ausstellungsdatum fehlt oder nicht korrekt.
                Text = "Angabe Ausstellungsdatum fehlt oder nicht korrekt."

            Case 36 'Ausstellungsdatum ist größer als das aktuelle Datum.
                Text = "Ausstellungsdatum ist größer als das aktuelle Datum."

            Case 37 'Angabe der Nennleistung fehlt oder ist nicht korrekt.
                Text = "Angabe der Nennleistung fehlt oder ist nicht korrekt."


            Case 38 ''Energieausweis-Daten' oder 'EnergInspektions-Daten' fehlt oder uneindeutig.
                Text = "'Energieausweis-Daten' oder 'EnergInspektions-Daten' fehlt oder uneindeutig."

            Case 39 'Problem beim Ermitteln der Kontingentdaten.
                Text = "Problem beim Ermitteln der Kontingentdaten."

            Case 40 'Kontingent nicht ausreichend.
                Text = "Kontingent nicht ausreichend."

            Case 41 'Angabe Kennzeichen Neubau fehlt oder nicht korrekt.
                Text = "Angabe Kennzeichen Neubau fehlt oder nicht korrekt."


            Case Else 'Nicht bekannter Fehler anzeigen
                ' The code is appended as a number, so exit code 42 gives "Unbekannter Fehler
                ' (42)".
                Text = "Unbekannter Fehler (" & Nummer & ")"

        End Select

        ' Display is a separate step after the lookup. A new code needs only a text in the table
        ' above, while whether anything is shown stays decided here.
        Select Case Nummer

            Case 0 'Die Applikation ist ohne Fehler beendet worden
                'Keine Ausgabe

            Case Else

                ' The box blocks until the user confirms. Its text states that the message comes
                ' from the regulator's print application and not from this program.
                MsgBox(Text.ToString + vbCr + vbCr + "Hierbei handelt es sich um eine Fehlermeldung der" + vbCr + "offiziellen Druckapplikation des Verordnunggebers." + vbCr + "Wenn Sie zu dieser Fehlermeldung eine Frage haben," + vbCr + "dann wenden Sie sich bitte an den Support." + vbCr + vbCr + "(https://bbsr.lmis.de/).", MsgBoxStyle.Critical + vbOKOnly, "Fehlermeldung Druckapplikation")

        End Select

    End Function

    ''' <summary>
    ''' Same table and display rule as ExitCodeProcess2020. The texts for codes 0 to 41 match word
    ''' for word, so a wording change made in one table has to be repeated in the other for both to
    ''' read alike.
    ''' </summary>
    Function ExitCodeProcess2016(ByVal Nummer As Integer, ByVal Art As Integer) As String

        Dim Text As String

        Text = ""

        ' Alle Feldbelegungen sind statisch.
        ' Selektiert wird über den Rückgabewert 'ExitCode'.

        Select Case Nummer

            Case 0 'Die Applikation ist ohne Fehler beendet worden
                Text = "Die Applikation ist ohne Fehler beendet worden."

            Case 1 'Ein genereller technischer Fehler ist aufgetreten.
                Text = "Ein genereller technischer Fehler ist aufgetreten."

            Case 2 'Es ist kein Drucker im System installiert.
                Text = "Es ist kein Drucker im System installiert."

            Case 3 'Beim Ermitteln der Registriernummer ist ein Fehler aufgetreten.
                Text = "Beim Ermitteln der Registriernummer ist ein Fehler aufgetreten."

            Case 4 'Beim Öffnen eines PDF-Dokuments ist ein Fehler aufgetreten.
                Text = "Beim Öffnen eines PDF-Dokuments ist ein Fehler aufgetreten."

            Case 5 'Beim Drucken eines PDF-Dokuments ist ein Fehler aufgetreten.
                Text = "Beim Drucken eines PDF-Dokuments ist ein Fehler aufgetreten."

            Case 6 'Eine temporäre Datei konnte nicht erstellt werden
                Text = "Eine temporäre Datei konnte nicht erstellt werden."

            Case 7 'Bei der Validierung der XML-Datei ist ein Fehler aufgetreten.
                Text = "Bei der Validierung der XML-Datei ist ein Fehler aufgetreten."

            Case 8 'Beim Schreiben einer XML-Datei ist ein Fehler aufgetreten.
                Text = "Beim Schreiben einer XML-Datei ist ein Fehler aufgetreten."

            Case 9 'Beim Lesen einer XML-Datei ist ein Fehler aufgetreten.
                Text = "Beim Lesen einer XML-Datei ist ein Fehler aufgetreten."

            Case 10 'Beim Signieren einer XML-Datei ist ein Fehler aufgetreten.
                Text = "Beim Signieren einer XML-Datei ist ein Fehler aufgetreten."

            Case 11 'Es kann keine Verbindung zum DIBt-Server hergestellt werden.
                Text = "Es kann keine Verbindung zum DIBt-Server hergestellt werden."

            Case 12 'Es trat ein Fehler bei der Verarbeitung der Webservice-Antwort des DIBt auf.
                Text = "Es trat ein Fehler bei der Verarbeitung der Webservice-Antwort des DIBt auf."

            Case 13 'Beim Erstellen eines PDF-Dokuments ist ein Fehler aufgetreten.
                Text = "Beim Erstellen eines PDF-Dokuments ist ein Fehler aufgetreten."

            Case 14 'Eine XML-Datei wurde nicht gefunden.
                Text = "Eine XML-Datei wurde nicht gefunden."

            Case 15 'Eine beliebige Eingabedatei wurde nicht gefunden.
                Text = "Eine beliebige Eingabedatei wurde nicht gefunden."

            Case 16 'Beim Öffnen oder Erstellen einer ZIP-Datei kam es zu einem Fehler.
                Text = "Beim Öffnen oder Erstellen einer ZIP-Datei kam es zu einem Fehler."

            Case 17 'Eine Datei konnte nicht kopiert werden.
                Text = "Eine Datei konnte nicht kopiert werden."

            Case 18 'Eine Datei konnte nicht gelöscht werden.
                Text = "Eine Datei konnte nicht gelöscht werden."


            Case 19 'Eine Datei kann nicht überschrieben werden.
                Text = "Eine Datei kann nicht überschrieben werden."


            Case 20 'Ein Verzeichnis kann nicht erstellt werden.
                Text = "Ein Verzeichnis kann nicht erstellt werden."


            Case 21 'Fehler beim Schreiben in eine Datei.
                Text = "Fehler beim Schreiben in eine Datei."


            Case 22 'Fehler beim Lesen einer Datei.
                Text = "Fehler beim Lesen einer Datei."


            Case 23 'Fehler beim Laden der Einstellungen.
                Text = "Fehler beim Laden der Einstellungen."


            Case 24 'Ein interner Befehl konnte nicht ausgeführt werden.
                Text = "Ein interner Befehl konnte nicht ausgeführt werden."


            Case 25 'Eine Funktion oder ein Dateiformat wird nicht unterstützt
                Text = "Eine Funktion oder ein Dateiformat wird nicht unterstützt."


            Case 26 'Es ist kein Übertragungsmodus für die Übermittlung von Kontrolldaten gesetzt.
                Text = "Es ist kein Übertragungsmodus für die Übermittlung von Kontrolldaten gesetzt."


            Case 27 'Fehler im Format einer URL, Datei bzw. nicht unterstütztes Format.
                Text = "Fehler im Format einer URL, Datei bzw. nicht unterstütztes Format."


            Case 28 'Die Signatur der XML-Eingabedatei ist nicht valide oder passt nicht zum Inhalt der Datei.
                Text = "Die Signatur der XML-Eingabedatei ist nicht valide oder passt nicht zum Inhalt der Datei."

            Case 29 'Genereller technischer Fehler im DIBt-System.
                Text = "Genereller technischer Fehler im DIBt-System."

            Case 30 'Angabe Benutzer-ID / Passwort fehlt oder nicht korrekt.
                Text = "Angabe Benutzer-ID / Passwort fehlt oder nicht korrekt."

            Case 31 'Art des Dokumentes fehlt oder nicht korrekt.
                Text = "Art des Dokumentes fehlt oder nicht korrekt."

            Case 32 'Angabe Gebäudeart fehlt oder nicht korrekt.
                Text = "Angabe Gebäudeart fehlt oder nicht korrekt."

            Case 33 'Angabe Bundesland fehlt oder nicht korrekt.
                Text = "Angabe Bundesland fehlt oder nicht korrekt."

            Case 34 'Angabe der Postleitzahl fehlt oder nicht korrekt.
                Text = "Angabe der Postleitzahl fehlt oder nicht korrekt."

            Case 35 'Angabe Ausstellungsdatum fehlt oder nicht korrekt.
                Text = "Angabe Ausstellungsdatum fehlt oder nicht korrekt."

            Case 36 'Ausstellungsdatum ist größer als das aktuelle Datum.
                Text = "Ausstellungsdatum ist größer als das aktuelle Datum."

            Case 37 'Angabe der Nennleistung fehlt oder ist nicht korrekt.
                Text = "Angabe der Nennleistung fehlt oder ist nicht korrekt."


            Case 38 ''Energieausweis-Daten' oder 'EnergInspektions-Daten' fehlt oder uneindeutig.
                Text = "'Energieausweis-Daten' oder 'EnergInspektions-Daten' fehlt oder uneindeutig."

            Case 39 'Problem beim Ermitteln der Kontingentdaten.
                Text = "Problem beim Ermitteln der Kontingentdaten."

            Case 40 'Kontingent nicht ausreichend.
                Text = "Kontingent nicht ausreichend."

            Case 41 'Angabe Kennzeichen Neubau fehlt oder nicht korrekt.
                Text = "Angabe Kennzeichen Neubau fehlt oder nicht korrekt."


            Case Else 'Nicht bekannter Fehler anzeigen
                Text = "Unbekannter Fehler (" & Nummer & ")"

        End Select
        ' Only code 0 stays silent; every other code, known or not, reaches the message box.
        Select Case Nummer

            Case 0 'Die Applikation ist ohne Fehler beendet worden
                'Keine Ausgabe

            Case Else

                MsgBox(Text.ToString + vbCr + vbCr + "Hierbei handelt es sich um eine Fehlermeldung der" + vbCr + "offiziellen Druckapplikation des Verordnunggebers." + vbCr + "Wenn Sie zu dieser Fehlermeldung eine Frage haben," + vbCr + "dann wenden Sie sich bitte an den Support." + vbCr + vbCr + "(https://bbsr.lmis.de/).", MsgBoxStyle.Critical + vbOKOnly, "Fehlermeldung Druckapplikation")

        End Select

    End Function

    ''' <summary>
    ''' Shows an exception that ended a certificate job, with its message and stack trace, as the
    ''' other Catch blocks of the program do.
    ''' </summary>
    Public Sub Fehlerfenster(ByVal ex As Exception)
        MsgBox(ex.Message & " / " & ex.StackTrace)
    End Sub

End Module
