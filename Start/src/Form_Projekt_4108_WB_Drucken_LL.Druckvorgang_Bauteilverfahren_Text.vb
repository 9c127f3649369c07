' Supports the form's print output. When the print has finished, a timer tick resets the progress
' display. Two builders return the object lists for printing: a one-item main list, which also
' runs a fixed series of registration calls, and a table of contents filled from parallel name and
' page-number arrays. A lookup turns a component-verification code into a localized label, or an
' empty string when the code has no label.
Imports combit.ListLabel27

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    '******************************************************************************************************
    '*** Druckformulare
    '******************************************************************************************************


    ' *****************************************************************
    '           Druckvorgang beendet
    ' *****************************************************************
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        ' Stopping the timer first makes this reset run once per Start; without it the panel would
        ' be hidden again on every interval.
        Timer2.Stop()
        ' Puts the mouse pointer back to the normal arrow after the wait display.
        Cursor.Current = Cursors.Default

        ' Clears the status text, hides the progress panel and stops the spinning indicator, so
        ' the form looks as it did before the print began.
        Text_Druckvorgang.Text = ""
        Panel_Druckvorgang.Visible = False
        Circular_Druckvorgang.IsRunning = False

    End Sub



    ' **********************************************************************************************************************
    ' Gib Eigenschaften an die Listen weiter

    ' *****************************************************************
    '       Eigenschaften auslesen und an Liste anmelden
    ' *****************************************************************
    Private Shadows Function GetGeneric_Druck_4108() As List(Of Class_Druck_4108)

        ' Initialisierung und Dimensionierung
        Dim Anzahl_Ueberschrift As Integer
        Dim Ueberschrift(100) As String
        Dim Breite(100) As Single
        Dim Liste_Druck_4108 As New List(Of Class_Druck_4108)

        '  Aufzählungsobjekte erzeugen
        Druck_4108(0) = New Class_Druck_4108("")
        ' Druck_4108 is a form-level array, and its slot 0 is replaced by a new empty-named object
        ' on each call. The returned list therefore always holds exactly this one item, and
        ' AddRange with a one-element array acts like Add.
        Liste_Druck_4108.AddRange(New Class_Druck_4108() {Druck_4108(0)})

        ' These registration methods are called without arguments or return values, in this fixed
        ' order, after the one-item list is built. Whatever they do works through the form's own
        ' state, not through Liste_Druck_4108.
        Liste_Monatsbilanz_anmelden()
        Liste_Monatsbilanz_Referenzgebaeude_anmelden()
        Liste_Wand_anmelden()
        Liste_Sohle_anmelden()
        Liste_Decke_anmelden()
        Liste_Dach_anmelden()
        Liste_Keller_anmelden()
        Liste_Abseite_anmelden()
        Liste_TWD_anmelden()
        Liste_Raum_anmelden()
        Liste_Wintergarten_anmelden()
        Liste_Fenster_anmelden()
        Liste_Dachfenster_anmelden()
        Liste_Bauteilaufbauten_anmelden()
        Liste_SommerlicherWaermeschutz_anmelden()
        Liste_Normen_anmelden()

        ' The caller receives the single-item list, whatever the registration calls above did.
        Return Liste_Druck_4108

    End Function

    ' *****************************************************************
    '       Eigenschaften auslesen und an Liste anmelden
    '          des Inhaltsverzeichnisses
    ' *****************************************************************
    Private Shadows Function GetGeneric_Druck_4108_Inhaltsverzeichnis() As List(Of Class_Druck_4108_Inhaltsverzeichnis)

        ' Initialisierung und Dimensionierung
        Dim i As Integer
        ' Entries are appended in index order, so the table of contents follows the order of the
        ' Datei_ arrays.
        Dim Liste_Druck_4108_Inhaltsverzeichnis As New List(Of Class_Druck_4108_Inhaltsverzeichnis)

        '  Aufzählungsobjekte erzeugen
        For i = 0 To Anzahl_Druckvorlagen
            ' Dim with bound i creates a fresh local array of i + 1 slots on each pass, and only
            ' slot i is filled and used.
            Dim Druck_4108_Inhaltsverzeichnis_2(i) As Class_Druck_4108_Inhaltsverzeichnis
            ' CInt converts the stored page number to Integer. A fractional value is rounded to
            ' the nearest even number, so 2.5 becomes 2, and a value that cannot be read as a
            ' number makes the conversion throw.
            Druck_4108_Inhaltsverzeichnis_2(i) = New Class_Druck_4108_Inhaltsverzeichnis(Datei_Bezeichnung(i), CInt(Datei_Seitennummer(i)))
            Liste_Druck_4108_Inhaltsverzeichnis.AddRange(New Class_Druck_4108_Inhaltsverzeichnis() {Druck_4108_Inhaltsverzeichnis_2(i)})
        Next

        Return Liste_Druck_4108_Inhaltsverzeichnis

    End Function
    '*************************************************************************************************************************************
    '*************************************************************************************************************************************

    '*************************************************************************************************************************************
    '*************************************************************************************************************************************
    '* Baueilverfahren

    Private Function Bauteilverfahren_Text(ByVal Nummer As Integer) As String

        ' Dimensionierung und Initalisierung
        Dim Verfahren_Text As String = ""

        ' Codes come in blocks of tens: 0-8, 11-19, 21-25, 31-35, 41-42 and 51-56. Each code reads
        ' the setting with the same suffix and passes it through MySprache, so Nummer 12 yields
        ' the MySprache result for Beschriftung_Bauteilnachweis_Auswahl_12. Gap values such as 9,
        ' 10, 20 or 26 fall to Case Else.
        Select Case Nummer
            Case 0 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_0)
            Case 1 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_1)
            Case 2 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_2)
            Case 3 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_3)
            Case 4 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_4)
            Case 5 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_5)
            Case 6 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_6)
            Case 7 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_7)
            Case 8 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_8)

            Case 11 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_11)
            Case 12 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_12)
            Case 13 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_13)
            Case 14 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_14)
            Case 15 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_15)
            Case 16 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_16)
            Case 17 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_17)
            Case 18 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_18)
            Case 19 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_19)

            Case 21 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_21)
            Case 22 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_22)
            Case 23 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_23)
            Case 24 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_24)
            Case 25 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_25)

            Case 31 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_31)
            Case 32 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_32)
            Case 33 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_33)
            Case 34 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_34)
            Case 35 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_35)

            Case 41 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_41)
            Case 42 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_42)

            Case 51 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_51)
            Case 52 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_52)
            Case 53 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_53)
            Case 54 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_54)
            Case 55 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_55)
            Case 56 : Verfahren_Text = MySprache(My.Settings.Beschriftung_Bauteilnachweis_Auswahl_56)

            ' An unlisted code, including a negative one, gives an empty string instead of an
            ' error, so the printed text for it stays blank.
            Case Else : Verfahren_Text = ""

        End Select

        ' The returned text is the only output, so adding a code means adding both a Case here and
        ' the matching setting.
        Return Verfahren_Text

    End Function
    '*************************************************************************************************************************************

End Class
