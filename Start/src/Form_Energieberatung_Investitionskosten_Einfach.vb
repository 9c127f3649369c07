''' <summary>
''' Lets the user view and edit simple investment costs, split into building components and building
''' services, on two tabs. The constructor styles the form from VB_Version.Optik and sets every
''' caption from MySprache, using keys stored in My.Settings. On Load, the text boxes are filled
''' from the shared VB_Allgemein.Investitionskosten object. OK writes the boxes back to that same
''' object and closes the form. Cancel closes without writing, so the shared object changes only
''' through OK.
''' </summary>
Public Class Form_Energieberatung_Investitionskosten_Einfach

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' An exception here is shown in a message box and construction continues, so any caption
        ' after the failing line keeps its designer text.
        Try
            ' Hintergrundfarbe
            FormHintergrundFarbe(VB_Version.Optik, Me)

            ' Tabstyle
            TabStyle(VB_Version.Optik, TabControl)

            ' GroupBox
            GroupBoxStyle(VB_Version.Optik, Group_Investitionskosten_Bauteile)
            GroupBoxStyle(VB_Version.Optik, Group_Investitionskosten_Anlagentechnik)

            ' ändern
            TabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Investitionskosten) &
                                      " " & MySprache(My.Settings.Beschriftung_Bauteile)
            TabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Investitionskosten) &
                                      " " & MySprache(My.Settings.Beschriftung_Anlagentechnik)

            ' The group boxes get the same two pairs as the tabs, so each tab and its group box
            ' always show matching titles.
            Group_Investitionskosten_Bauteile.Text = MySprache(My.Settings.Beschriftung_Investitionskosten) &
                                                     " " & MySprache(My.Settings.Beschriftung_Bauteile)
            Group_Investitionskosten_Anlagentechnik.Text = MySprache(My.Settings.Beschriftung_Investitionskosten) &
                                                           " " & MySprache(My.Settings.Beschriftung_Anlagentechnik)

            Label_Bauteil.Text = MySprache(My.Settings.Beschriftung_Bauteile)
            Label_Bauteil_Wand.Text = MySprache(My.Settings.Beschriftung_Wand)
            Label_Bauteil_Fenster.Text = MySprache(My.Settings.Beschriftung_Fenster)
            Label_Bauteil_Sohle.Text = MySprache(My.Settings.Beschriftung_Sohle)
            Label_Bauteil_Decke.Text = MySprache(My.Settings.Beschriftung_Decke)
            Label_Bauteil_Dach.Text = MySprache(My.Settings.Beschriftung_Dach)
            Label_Bauteil_Dachfenster.Text = MySprache(My.Settings.Beschriftung_Dachfenster)
            Label_Bauteil_Abseite.Text = MySprache(My.Settings.Beschriftung_Abseitenwand)
            Label_Bauteil_Keller.Text = MySprache(My.Settings.Beschriftung_Kellerbauteil)
            ' The Umlagekosten caption is set twice, once per tab, and each is paired with a label
            ' naming its category.
            Label_Umlagekosten_1.Text = MySprache(My.Settings.Beschriftung_Umlagekosten)
            Label_Bauteil_Umlagekosten.Text = MySprache(My.Settings.Beschriftung_Bauteile)

            Label_Anlagentechnik.Text = MySprache(My.Settings.Beschriftung_Anlagentechnik)
            Label_Anlage_Warmwasser.Text = MySprache(My.Settings.Beschriftung_Warmwasser)
            Label_Anlage_Heizung.Text = MySprache(My.Settings.Beschriftung_Heizung)
            Label_Anlage_Lueftung.Text = MySprache(My.Settings.Beschriftung_Lueftung)
            Label_Anlage_Klima.Text = MySprache(My.Settings.Beschriftung_Klima)
            Label_Anlage_Beleuchtung.Text = MySprache(My.Settings.Beschriftung_Beleuchtung)
            Label_Umlagekosten_2.Text = MySprache(My.Settings.Beschriftung_Umlagekosten)
            Label_Anlage_Umlagekosten.Text = MySprache(My.Settings.Beschriftung_Anlagentechnik)

            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    Private Sub Form_Energieberatung_Investitionskosten_Einfach_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' Each text box maps to exactly one property of the shared object. Button_OK_Click
            ' uses the same pairs in reverse, so a new field has to be added in both places.
            With VB_Allgemein.Investitionskosten
                ' IK
                Text_Bauteil_Wand.Text = .Bauteil_Wand
                Text_Bauteil_Fenster.Text = .Bauteil_Fenster
                Text_Bauteil_Sohle.Text = .Bauteil_Sohle
                Text_Bauteil_Decke.Text = .Bauteil_Decke
                Text_Bauteil_Dach.Text = .Bauteil_Dach
                Text_Bauteil_Dachfenster.Text = .Bauteil_Dachfenster
                Text_Bauteil_Abseite.Text = .Bauteil_Abseite
                Text_Bauteil_Keller.Text = .Bauteil_Keller
                Text_Bauteil_Umlagekosten.Text = .Bauteil_Umlage

                Text_Anlage_Warmwasser.Text = .Anlage_Warmwasser
                Text_Anlage_Heizung.Text = .Anlage_Heizung
                Text_Anlage_Lueftung.Text = .Anlage_Lueftung
                Text_Anlage_Klima.Text = .Anlage_Klima
                Text_Anlage_Beleuchtung.Text = .Anlage_Beleuchtung
                Text_Anlage_Umlagekosten.Text = .Anlage_Umlage

            End With

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click

        Try

            ' Values go back in the same order as on Load. If an assignment throws, the properties
            ' already set stay changed and the remaining ones keep their old values.
            With VB_Allgemein.Investitionskosten
                ' IK
                .Bauteil_Wand = Text_Bauteil_Wand.Text
                .Bauteil_Fenster = Text_Bauteil_Fenster.Text
                .Bauteil_Sohle = Text_Bauteil_Sohle.Text
                .Bauteil_Decke = Text_Bauteil_Decke.Text
                .Bauteil_Dach = Text_Bauteil_Dach.Text
                .Bauteil_Dachfenster = Text_Bauteil_Dachfenster.Text
                .Bauteil_Abseite = Text_Bauteil_Abseite.Text
                .Bauteil_Keller = Text_Bauteil_Keller.Text
                .Bauteil_Umlage = Text_Bauteil_Umlagekosten.Text

                .Anlage_Warmwasser = Text_Anlage_Warmwasser.Text
                .Anlage_Heizung = Text_Anlage_Heizung.Text
                .Anlage_Lueftung = Text_Anlage_Lueftung.Text
                .Anlage_Klima = Text_Anlage_Klima.Text
                .Anlage_Beleuchtung = Text_Anlage_Beleuchtung.Text
                .Anlage_Umlage = Text_Anlage_Umlagekosten.Text

            End With

        Catch ex As Exception
            ' The error is only reported here, so execution still reaches Close below even when
            ' saving failed partway.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

        ' schließen
        Me.Close()

    End Sub

    ''' <summary>
    ''' Edits are never copied to the shared object on this path, so they are discarded, and
    ''' reopening the form reloads the last saved values in Load.
    ''' </summary>
    Private Sub Button_Abbrechen_Click(sender As Object, e As EventArgs) Handles Button_Abbrechen.Click

        ' schließen
        Me.Close()

    End Sub

End Class
