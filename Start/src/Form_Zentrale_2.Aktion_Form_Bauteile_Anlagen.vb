' Opens the overview and detail windows for the Bauteil and Anlage forms as MDI children, and
' loads or saves hot-water and heating data files. Each opener stores MDI_Breite() in
' VB_Version.MDI_Breite and sets the wait cursor. It then makes the form's default instance a
' child window, gives it a title from MySprache with a settings key, and shows and selects it.
' Which Anlage window opens depends on VB_Version.Typ or on
' VB_Allgemein.Wohnbau_Allgemein.Energiegesetz, and values no Case matches open nothing. The load
' handlers close the child windows, read the chosen file, recalculate through Alles_Berechnen, and
' then open the results window.
Partial Public Class Form_Zentrale_2
    Inherits Form

#Region "Aktivieren MDI Formulare"

    ''' <summary>
    ''' Sets the pattern that most openers below repeat. VB_Version.MDI_Breite is refreshed before
    ''' Show, so any code the child form runs while loading reads the current value rather than one
    ''' left by an earlier window.
    ''' </summary>
    Private Sub Aktion_Form_Fenster()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        ' The form is used through its Visual Basic default instance, so calling this again reuses
        ' the same window until it is closed and disposed. MdiParent must be set before Show, and
        ' Windows Forms accepts Me as parent only if Me is an MDI container.
        Form_Bauteil_Fenster_Uebersicht.MdiParent = Me
        ' The title is looked up through MySprache with a key from My.Settings, and it is set
        ' before Show so the window never appears with its designer caption.
        Form_Bauteil_Fenster_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Fenster)
        ' Show makes the child visible. Select then gives it focus, which also brings an already
        ' open instance forward instead of leaving it behind other children.
        Form_Bauteil_Fenster_Uebersicht.Show()
        Form_Bauteil_Fenster_Uebersicht.Select()
    End Sub     'Aktion_Form_Fenster()

    ''' <summary>
    ''' Same sequence as Aktion_Form_Fenster, for the Sohle overview form.
    ''' </summary>
    Private Sub Aktion_Form_Sohle()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_Sohle_Uebersicht.MdiParent = Me
        Form_Bauteil_Sohle_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Sohle)
        Form_Bauteil_Sohle_Uebersicht.Show()
        Form_Bauteil_Sohle_Uebersicht.Select()
    End Sub     'Aktion_Form_Sohle()

    ''' <summary>
    ''' Same sequence, for the Decke overview form.
    ''' </summary>
    Private Sub Aktion_Form_Decke()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_Decke_Uebersicht.MdiParent = Me
        Form_Bauteil_Decke_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Decke)
        Form_Bauteil_Decke_Uebersicht.Show()
        Form_Bauteil_Decke_Uebersicht.Select()
    End Sub     'Aktion_Form_Decke()

    ''' <summary>
    ''' Same sequence, for the Dach overview form.
    ''' </summary>
    Private Sub Aktion_Form_Dach()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_Dach_Uebersicht.MdiParent = Me
        Form_Bauteil_Dach_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Dach)
        Form_Bauteil_Dach_Uebersicht.Show()
        Form_Bauteil_Dach_Uebersicht.Select()
    End Sub     'Aktion_Form_Dach()

    ''' <summary>
    ''' Same sequence, for the Dachfenster overview form.
    ''' </summary>
    Private Sub Aktion_Form_Dachfenster()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_Dachfenster_Uebersicht.MdiParent = Me
        Form_Bauteil_Dachfenster_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Dachfenster)
        Form_Bauteil_Dachfenster_Uebersicht.Show()
        Form_Bauteil_Dachfenster_Uebersicht.Select()
    End Sub     'Aktion_Form_Dachfenster()

    ''' <summary>
    ''' Same sequence, for the Abseite overview form.
    ''' </summary>
    Private Sub Aktion_Form_Abseite()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_Abseite_Uebersicht.MdiParent = Me
        Form_Bauteil_Abseite_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Abseite)
        Form_Bauteil_Abseite_Uebersicht.Show()
        Form_Bauteil_Abseite_Uebersicht.Select()
    End Sub     'Aktion_Form_Abseite()

    ''' <summary>
    ''' Same sequence for the Keller overview form, titled with the Kellerbauteil key.
    ''' </summary>
    Private Sub Aktion_Form_Kellerbauteil()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_Keller_Uebersicht.MdiParent = Me
        Form_Bauteil_Keller_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Kellerbauteil)
        Form_Bauteil_Keller_Uebersicht.Show()
        Form_Bauteil_Keller_Uebersicht.Select()
    End Sub     'Aktion_Form_Kellerbauteil()

    ''' <summary>
    ''' Same sequence, for the Raum overview form.
    ''' </summary>
    Private Sub Aktion_Form_Raum()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_Raum_Uebersicht.MdiParent = Me
        Form_Bauteil_Raum_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Raum)
        Form_Bauteil_Raum_Uebersicht.Show()
        Form_Bauteil_Raum_Uebersicht.Select()
    End Sub     'Aktion_Form_Raum()

    Private Sub Aktion_Form_Wintergarten()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_Wintergarten_Uebersicht.MdiParent = Me
        ' Unlike the openers above, the title key here has no Uebersicht_ infix. Changing the
        ' setting Beschriftung_Wintergarten therefore also changes this window's caption.
        Form_Bauteil_Wintergarten_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Wintergarten)
        Form_Bauteil_Wintergarten_Uebersicht.Show()
        Form_Bauteil_Wintergarten_Uebersicht.Select()
    End Sub     'Aktion_Form_Wintergarten()

    Private Sub Aktion_Form_TWD()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_TWD_Uebersicht.MdiParent = Me
        ' Like the Wintergarten opener, this uses a key without the Uebersicht_ infix.
        Form_Bauteil_TWD_Uebersicht.Text = MySprache(My.Settings.Beschriftung_TWD)
        Form_Bauteil_TWD_Uebersicht.Show()
        Form_Bauteil_TWD_Uebersicht.Select()
    End Sub     'Aktion_Form_TWD()


    ''' <summary>
    ''' Public, unlike the other openers, so code outside this class can open the general component
    ''' overview.
    ''' </summary>
    Public Sub Aktion_Bauteile_Uebersicht()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        Cursor.Current = Cursors.WaitCursor

        Form_Bauteil_Uebersicht.MdiParent = Me
        ' The form is explicitly hidden before its title is set and Show makes it visible again.
        ' Any property changes made in between therefore take effect while the window is not on
        ' screen.
        Form_Bauteil_Uebersicht.Visible = False
        Form_Bauteil_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Bauteiluebersicht)
        Form_Bauteil_Uebersicht.Show()
        Form_Bauteil_Uebersicht.Select()
    End Sub     'Aktion_Bauteile_Uebersicht()

#End Region
    ''' <summary>
    ''' Chooses between two hot-water overview forms by VB_Version.Typ. Both receive the same title
    ''' key.
    ''' </summary>
    Private Sub Aktion_Form_Warmwasser()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor
        ' Typ 6 opens the NWB form and Typ 7 opens the WB form. For any other value, for example
        ' 5, no window opens, although MDI_Breite has already been stored and the wait cursor set.
        Select Case VB_Version.Typ

            Case Is = 6
                Form_Anlage_NWB_Warmwasser_Uebersicht.MdiParent = Me
                Form_Anlage_NWB_Warmwasser_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Warmwasser)
                Form_Anlage_NWB_Warmwasser_Uebersicht.Show()
                Form_Anlage_NWB_Warmwasser_Uebersicht.Select()

            Case Is = 7
                Form_Anlage_WB_Warmwasser_Uebersicht.MdiParent = Me
                Form_Anlage_WB_Warmwasser_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Warmwasser)
                Form_Anlage_WB_Warmwasser_Uebersicht.Show()
                Form_Anlage_WB_Warmwasser_Uebersicht.Select()
        End Select
    End Sub     'Aktion_Form_Warmwasser()

    ''' <summary>
    ''' Same selection as Aktion_Form_Warmwasser, applied to the heating overview forms.
    ''' </summary>
    Private Sub Aktion_Form_Heizung()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor
        ' Typ 6 leads to the NWB heating form and Typ 7 to the WB one. Other values fall through
        ' with no window.
        Select Case VB_Version.Typ
            Case Is = 6
                Form_Anlage_NWB_Heizung_Uebersicht.MdiParent = Me
                Form_Anlage_NWB_Heizung_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Heizung)
                Form_Anlage_NWB_Heizung_Uebersicht.Show()
                Form_Anlage_NWB_Heizung_Uebersicht.Select()

            Case Is = 7
                Form_Anlage_WB_Heizung_Uebersicht.MdiParent = Me
                Form_Anlage_WB_Heizung_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Heizung)
                Form_Anlage_WB_Heizung_Uebersicht.Show()
                Form_Anlage_WB_Heizung_Uebersicht.Select()
        End Select
    End Sub     'Aktion_Form_Heizung()

    ''' <summary>
    ''' Opens the NWB form without checking VB_Version.Typ. The same holds for the Beleuchtung,
    ''' Klima_NWB and KWK openers below.
    ''' </summary>
    Private Sub Aktion_Form_Luftaufbereitung()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor

        Form_Anlage_NWB_Luftaufbereitung_Uebersicht.MdiParent = Me
        Form_Anlage_NWB_Luftaufbereitung_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Luftaufbereitung)
        Form_Anlage_NWB_Luftaufbereitung_Uebersicht.Show()
        Form_Anlage_NWB_Luftaufbereitung_Uebersicht.Select()

    End Sub     'Aktion_Form_Luftaufbereitung()

    ''' <summary>
    ''' Unconditional opener for the NWB lighting overview.
    ''' </summary>
    Private Sub Aktion_Form_Beleuchtung()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor

        Form_Anlage_NWB_Beleuchtung_Uebersicht.MdiParent = Me
        Form_Anlage_NWB_Beleuchtung_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Beleuchtung)
        Form_Anlage_NWB_Beleuchtung_Uebersicht.Show()
        Form_Anlage_NWB_Beleuchtung_Uebersicht.Select()

    End Sub     'Aktion_Form_Beleuchtung()

    ''' <summary>
    ''' Unconditional opener for the NWB Klima overview, which is separate from the
    ''' Energiegesetz-based Aktion_Form_Klima_WB.
    ''' </summary>
    Private Sub Aktion_Form_Klima_NWB()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor

        Form_Anlage_NWB_Klima_Uebersicht.MdiParent = Me
        Form_Anlage_NWB_Klima_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Klima)
        Form_Anlage_NWB_Klima_Uebersicht.Show()
        Form_Anlage_NWB_Klima_Uebersicht.Select()

    End Sub     'Aktion_Form_Klima_NWB()

    ''' <summary>
    ''' Unconditional opener for the NWB KWK overview.
    ''' </summary>
    Private Sub Aktion_Form_KWK()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor

        Form_Anlage_NWB_KWK_Uebersicht.MdiParent = Me
        Form_Anlage_NWB_KWK_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_KWK)
        Form_Anlage_NWB_KWK_Uebersicht.Show()
        Form_Anlage_NWB_KWK_Uebersicht.Select()

    End Sub     'Aktion_Form_KWK()

    Private Sub Aktion_Form_Wohnungslueftung()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor
        ' Only Typ 7 has a Case here, so with Typ 6 this method changes only MDI_Breite and the
        ' cursor.
        Select Case VB_Version.Typ

            Case Is = 7

                Form_Anlage_WB_Wohnungslueftung_Uebersicht.MdiParent = Me
                Form_Anlage_WB_Wohnungslueftung_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Wohnungslueftung)
                Form_Anlage_WB_Wohnungslueftung_Uebersicht.Show()
                Form_Anlage_WB_Wohnungslueftung_Uebersicht.Select()
        End Select

    End Sub     'Aktion_Form_Wohnungslueftung

    ''' <summary>
    ''' Opens the 4701_10 hot-water overview, gated on the Energiegesetz value rather than on
    ''' VB_Version.Typ.
    ''' </summary>
    Private Sub Aktion_Form_Warmwasser_WB()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor
        ' In Visual Basic the comma-separated Case list matches when Energiegesetz equals any
        ' listed value. A value of 9 opens the form, while 8 opens nothing.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13

                Form_Anlage_4701_10_Warmwasser_Uebersicht.MdiParent = Me
                Form_Anlage_4701_10_Warmwasser_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Warmwasser)
                Form_Anlage_4701_10_Warmwasser_Uebersicht.Show()
                Form_Anlage_4701_10_Warmwasser_Uebersicht.Select()

        End Select

    End Sub     'Aktion_Form_Warmwasser_WB()

    ''' <summary>
    ''' Same Energiegesetz gate as Aktion_Form_Warmwasser_WB, for the 4701_10 heating overview.
    ''' </summary>
    Private Sub Aktion_Form_Heizung_WB()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13

                Form_Anlage_4701_10_Heizung_Uebersicht.MdiParent = Me
                Form_Anlage_4701_10_Heizung_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Heizung)
                Form_Anlage_4701_10_Heizung_Uebersicht.Show()
                Form_Anlage_4701_10_Heizung_Uebersicht.Select()

        End Select

    End Sub     'Aktion_Form_Heizung_WB()

    ''' <summary>
    ''' Same Energiegesetz gate, for the 4701_10 ventilation overview.
    ''' </summary>
    Private Sub Aktion_Form_Lueftung_WB()

        VB_Version.MDI_Breite = MDI_Breite()

        'Neues Fenster aufrufen
        '-----------------------------------------
        Cursor.Current = Cursors.WaitCursor
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13

                Form_Anlage_4701_10_Lueftung_Uebersicht.MdiParent = Me
                Form_Anlage_4701_10_Lueftung_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Lueftung)
                Form_Anlage_4701_10_Lueftung_Uebersicht.Show()
                Form_Anlage_4701_10_Lueftung_Uebersicht.Select()

        End Select

    End Sub     'Aktion_Form_Lueftung_WB()

    ''' <summary>
    ''' Maps Energiegesetz to one of four outcomes. Values 2 and 3 open the 4701_10 Klima detail
    ''' form. Values 5 and 6, and also 7, 9, 11 and 13, show one of two information messages. Values
    ''' 8, 10, 12 and 14 open the WB Klima overview. Any other value, for example 4, does nothing.
    ''' </summary>
    Private Sub Aktion_Form_Klima_WB()

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3

                ' Here MDI_Breite is stored only in the branches that open a window, so the
                ' message branches leave VB_Version.MDI_Breite unchanged.
                VB_Version.MDI_Breite = MDI_Breite()

                'Neues Fenster aufrufen
                '-----------------------------------------
                Cursor.Current = Cursors.WaitCursor

                ' Opens a detail form rather than an overview, parented to Me like the other
                ' openers in this class.
                Form_Anlage_4701_10_Klima_Detail.MdiParent = Me
                Form_Anlage_4701_10_Klima_Detail.Text = MySprache(My.Settings.Beschriftung_Klima)
                Form_Anlage_4701_10_Klima_Detail.Show()
                Form_Anlage_4701_10_Klima_Detail.Select()

            ' Shows a modal information box with only an OK button. Chr(13) splits the text into
            ' two lines, and no window opens.
            Case Is = 5, 6 : MsgBox("Eine Klimatisierung ist bei dieser Berechnungsmethode" & Chr(13) _
            & "(DIN V 18599) nicht vorhanden.", vbInformation + vbOKOnly)

            ' The same kind of message, naming the DIN V 4108-6/DIN V 4701-10 method, for the odd
            ' Energiegesetz values that do open the 4701_10 forms elsewhere. Under those values
            ' the Klima detail is refused.
            Case Is = 7, 9, 11, 13 : MsgBox("Eine Klimatisierung ist bei dieser Berechnungsmethode" & Chr(13) _
                    & "(DIN V 4108-6/DIN V 4701-10) nicht erlaubt.", vbInformation + vbOKOnly)

            ' The even values from 8 to 14 use the WB Klima overview, with the same title key as
            ' the NWB Klima window.
            Case Is = 8, 10, 12, 14

                VB_Version.MDI_Breite = MDI_Breite()

                'Neues Fenster aufrufen
                '-----------------------------------------
                Cursor.Current = Cursors.WaitCursor

                Form_Anlage_WB_Klima_Uebersicht.MdiParent = Me
                Form_Anlage_WB_Klima_Uebersicht.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Klima)
                Form_Anlage_WB_Klima_Uebersicht.Show()
                Form_Anlage_WB_Klima_Uebersicht.Select()
        End Select

    End Sub     'Aktion_Form_Klima_WB()

    ''' <summary>
    ''' Detail openers do not refresh MDI_Breite. They parent the form to VB_Version.Masterformular
    ''' instead of Me, so they can place the window under whatever form that field holds.
    ''' </summary>
    Private Sub Aktion_Form_Warmwasser_WB_Detail()

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13

                'Neues Fenster aufrufen
                '-----------------------------------------
                Cursor.Current = Cursors.WaitCursor
                ' VB_Version.Masterformular has to refer to an MDI container when this runs,
                ' otherwise setting MdiParent fails.
                Form_Anlage_4701_10_Warmwasser_Detail.MdiParent = VB_Version.Masterformular
                Form_Anlage_4701_10_Warmwasser_Detail.Text = MySprache(My.Settings.Beschriftung_Warmwasser)
                Form_Anlage_4701_10_Warmwasser_Detail.Show()
                Form_Anlage_4701_10_Warmwasser_Detail.Select()

        End Select

    End Sub     'Aktion_Form_Warmwasser_WB_Detail()

    ''' <summary>
    ''' Lets the user pick a .EnWW file and, if confirmed, replaces the current hot-water data with
    ''' its contents. The work runs only for the Energiegesetz values that allow the 4701_10 forms.
    ''' </summary>
    Private Sub Aktion_Form_Warmwasser_WB_Laden()

        ' The dialog is created before the Energiegesetz check but is shown only inside the
        ' matching Case.
        Dim Dateidialog As New OpenFileDialog

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13

                ' CheckFileExists and CheckPathExists make the dialog return OK only for an
                ' existing file. RestoreDirectory puts the process's current directory back after
                ' the dialog closes.
                With Dateidialog    'Parameter MSDN Library "Opening Files with the File System Dialog Boxes"
                    .InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden
                    .CheckFileExists = True
                    .CheckPathExists = True
                    .DefaultExt = "EnWW"
                    .DereferenceLinks = True
                    .Multiselect = False
                    .RestoreDirectory = True
                    .ShowHelp = False
                    .ShowReadOnly = False
                    .ReadOnlyChecked = False
                    .ValidateNames = True
                    .Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.EnWW" ' Nur Dateityp *.EnWW
                    ' FilterIndex is 1-based, and the filter string holds a single label|pattern
                    ' pair, so index 1 selects the only entry.
                    .FilterIndex = 1
                    .Title = MySprache(My.Settings.Meldung_Laden_Titel)
                End With
                'open Dialog-Fenster
                If Dateidialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' All child windows of this form are closed before the file is read, so no
                    ' window remains open over data that the load replaces.
                    Alle_MDI_Formulare_Zentrale_Schliessen()

                    ' The selected path is passed together with the fixed value 0.0 as the second
                    ' argument.
                    Warmwasser_4108_XML_Laden(Dateidialog.FileName, 0.0)
                    ' Recalculation runs after loading and before the results window opens, so
                    ' that window is built from values derived from the new data.
                    Alles_Berechnen()
                    Aktion_Form_Ergebnisse_4108()
                End If

        End Select

    End Sub     'Aktion_Form_Warmwasser_WB_Laden()

    ''' <summary>
    ''' Writes the current hot-water data to a .EnWW file chosen by the user, under the same
    ''' Energiegesetz gate as loading. Child windows stay open, and no results window opens.
    ''' </summary>
    Private Sub Aktion_Form_Warmwasser_WB_Speichern()

        Dim Dateidialog As New SaveFileDialog

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13

                With Dateidialog    'Parameter MSDN Library "Opening Files with the Common Dialog Boxes"
                    .InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern
                    ' With AddExtension and DefaultExt, a name typed without an extension gets
                    ' .EnWW appended. For example, "Haus1" is saved as "Haus1.EnWW".
                    .AddExtension = True
                    .CheckPathExists = True
                    .CreatePrompt = False
                    ' OverwritePrompt asks for confirmation before an existing file is replaced.
                    ' CreatePrompt False means a new file is created without asking.
                    .OverwritePrompt = True
                    .ValidateNames = True
                    .ShowHelp = False
                    .DefaultExt = "EnWW"
                    ' The suggested file name is the localized hot-water caption plus .EnWW, so it
                    ' changes with the selected language.
                    .FileName = (MySprache(My.Settings.Beschriftung_Warmwasser) & ".EnWW").ToString
                    .Filter = MySprache(My.Settings.Beschriftung_Datei) & "|*.EnWW" ' Nur Dateityp *.EnWW
                    .FilterIndex = 1
                    .Title = MySprache(My.Settings.Meldung_Speichern_Titel)
                End With

                'open Dialog-Fenster
                If Dateidialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Saving happens first and Alles_Berechnen runs afterwards. A cancelled dialog
                    ' skips both steps.
                    Warmwasser_4108_XML_Speichern(Dateidialog.FileName, 0.0)
                    Alles_Berechnen()
                End If

        End Select

    End Sub     'Aktion_Form_Warmwasser_WB_Speichern()

    ''' <summary>
    ''' Heating counterpart of Aktion_Form_Warmwasser_WB_Detail. It uses the same gate and is
    ''' parented to VB_Version.Masterformular.
    ''' </summary>
    Private Sub Aktion_Form_Heizung_WB_Detail()

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13
                'Neues Fenster aufrufen
                '-----------------------------------------
                Cursor.Current = Cursors.WaitCursor
                Form_Anlage_4701_10_Heizung_Detail.MdiParent = VB_Version.Masterformular
                Form_Anlage_4701_10_Heizung_Detail.Text = MySprache(My.Settings.Beschriftung_Heizung)
                Form_Anlage_4701_10_Heizung_Detail.Show()
                Form_Anlage_4701_10_Heizung_Detail.Select()

        End Select

    End Sub     'Aktion_Form_Heizung_WB_Detail()

    ''' <summary>
    ''' Heating counterpart of the hot-water load, for .EnHZ files. It follows the same sequence:
    ''' close windows, load, recalculate, show results.
    ''' </summary>
    Private Sub Aktion_Form_Heizung_WB_Laden()

        Dim Dateidialog As New OpenFileDialog

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13

                With Dateidialog    'Parameter MSDN Library "Opening Files with the File System Dialog Boxes"
                    .InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Laden
                    .CheckFileExists = True
                    .CheckPathExists = True
                    .DefaultExt = "EnHZ"
                    .DereferenceLinks = True
                    .Multiselect = False
                    .RestoreDirectory = True
                    .ShowHelp = False
                    .ShowReadOnly = False
                    .ReadOnlyChecked = False
                    .ValidateNames = True
                    .Filter = MySprache(My.Settings.Meldung_Dateibezeichnung) & "|*.EnHZ" ' Nur Dateityp *.EnHZ
                    .FilterIndex = 1
                    .Title = MySprache(My.Settings.Meldung_Laden_Titel)
                End With
                'open Dialog-Fenster
                If Dateidialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' Closing the child windows first keeps an open heating window from remaining
                    ' over the data that Heizung_4108_XML_Laden replaces.
                    Alle_MDI_Formulare_Zentrale_Schliessen()

                    Heizung_4108_XML_Laden(Dateidialog.FileName, 0.0)
                    Alles_Berechnen()
                    ' Opens the results window after Alles_Berechnen, so the displayed results
                    ' match the loaded heating data.
                    Aktion_Form_Ergebnisse_4108()
                End If

        End Select

    End Sub     'Aktion_Form_Heizung_WB_Laden()

    ''' <summary>
    ''' Heating counterpart of the hot-water save. It suggests the localized heating caption plus
    ''' .EnHZ as the file name and recalculates after writing.
    ''' </summary>
    Private Sub Aktion_Form_Heizung_WB_Speichern()

        Dim Dateidialog As New SaveFileDialog

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13

                With Dateidialog    'Parameter MSDN Library "Opening Files with the Common Dialog Boxes"
                    .InitialDirectory = VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern
                    .AddExtension = True
                    .CheckPathExists = True
                    .CreatePrompt = False
                    .OverwritePrompt = True
                    .ValidateNames = True
                    .ShowHelp = False
                    .DefaultExt = "EnHZ"
                    .FileName = (MySprache(My.Settings.Beschriftung_Heizung) & ".EnHZ").ToString
                    .Filter = MySprache(My.Settings.Beschriftung_Datei) & "|*.EnHZ" ' Nur Dateityp *.EnHZ
                    .FilterIndex = 1
                    .Title = MySprache(My.Settings.Meldung_Speichern_Titel)
                End With

                'open Dialog-Fenster
                If Dateidialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Runs only after the user confirms the dialog, and with AddExtension the path
                    ' then always ends in .EnHZ.
                    Heizung_4108_XML_Speichern(Dateidialog.FileName, 0.0)
                    Alles_Berechnen()
                End If

        End Select

    End Sub     'Aktion_Form_Heizung_WB_Speichern()

    ''' <summary>
    ''' Ventilation detail opener. It uses the same Energiegesetz gate and Masterformular parenting
    ''' as the hot-water and heating detail openers.
    ''' </summary>
    Private Sub Aktion_Form_Lueftung_WB_Detail()

        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            Case Is = 2, 3, 7, 9, 11, 13
                'Neues Fenster aufrufen
                '-----------------------------------------
                Cursor.Current = Cursors.WaitCursor
                Form_Anlage_4701_10_Lueftung_Detail.MdiParent = VB_Version.Masterformular
                Form_Anlage_4701_10_Lueftung_Detail.Text = MySprache(My.Settings.Beschriftung_Lueftung)
                Form_Anlage_4701_10_Lueftung_Detail.Show()
                Form_Anlage_4701_10_Lueftung_Detail.Select()

        End Select

    End Sub     'Aktion_Form_Lueftung_WB_Detail()

End Class
