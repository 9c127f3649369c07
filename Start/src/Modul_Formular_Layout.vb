''' <summary>
''' Layout helpers shared by the re-created InitializeComponent pieces of the 4701-10 heating and
''' hot-water detail screens and the cooling detail screen (Datenbank: the two 4701-10 screens).
''' </summary>
Friend Module Modul_Formular_Layout

    'Gibt dem neuen Steuerelement seinen Namen und die Grundeinstellung seiner Art.
    Friend Function Neu(Of T As Control)(ByVal Steuerelement As T, ByVal Name As String) As T
        Steuerelement.Name = Name
        If TypeOf Steuerelement Is Label Then
            CType(CObj(Steuerelement), Label).TextAlign = ContentAlignment.MiddleLeft
        ElseIf TypeOf Steuerelement Is ComboBox Then
            CType(CObj(Steuerelement), ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
        ElseIf TypeOf Steuerelement Is NumericUpDown Then
            With CType(CObj(Steuerelement), NumericUpDown)
                .Maximum = 1000000
                .Minimum = If(Name.ToLower().Contains("temperatur"), -100, 0)
                .DecimalPlaces = If(Name.ToLower().Contains("koeffizient"), 3, 2)
            End With
        End If
        Return Steuerelement
    End Function

    'Verbindet jede Seite mit einem Tab; Schlüssel und Seite folgen paarweise aufeinander.
    Friend Sub Register(ByVal Reiter As Infragistics.Win.UltraWinTabControl.UltraTabControl, ByVal Gemeinsam() As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage, ByVal ParamArray SchluesselUndSeiten() As Object)
        Dim Tabs As New List(Of Infragistics.Win.UltraWinTabControl.UltraTab)
        Reiter.BeginInit()
        For Each Seite As Control In Gemeinsam
            Reiter.Controls.Add(Seite)
        Next
        Reiter.SharedControlsPage = Gemeinsam(0)
        Reiter.TabHeaderAreaAppearance = New Infragistics.Win.Appearance()
        For i As Integer = 0 To SchluesselUndSeiten.Length - 1 Step 2
            Dim Tab As New Infragistics.Win.UltraWinTabControl.UltraTab(CStr(SchluesselUndSeiten(i)))
            Tab.Text = Tab.Key
            Tab.TabPage = CType(SchluesselUndSeiten(i + 1), Infragistics.Win.UltraWinTabControl.UltraTabPageControl)
            Tab.TabPage.Padding = New Padding(6)
            Tabs.Add(Tab)
        Next
        Reiter.Tabs.AddRange(Tabs.ToArray())
        Reiter.EndInit()
    End Sub

    'Legt Gruppen von oben nach unten auf die Seite; ein Register füllt den Rest. Ausgeblendete Gruppen lassen keine Lücke.
    Friend Sub Stapeln(ByVal Seite As Control, ByVal ParamArray Inhalt() As Control)
        For i As Integer = Inhalt.Length - 1 To 0 Step -1
            Inhalt(i).Dock = If(TypeOf Inhalt(i) Is Infragistics.Win.UltraWinTabControl.UltraTabControl, DockStyle.Fill, DockStyle.Top)
            Seite.Controls.Add(Inhalt(i))
        Next
    End Sub

    'Hängt eine Zeile unter die bisherigen: Beschriftung, Häkchen für den eigenen Wert, Feld, Einheit, Vorgabewert.
    'Ein einzelnes Steuerelement (Überschrift, Meldung) nimmt die ganze Breite ein. Die Gruppe wächst mit.
    Friend Sub Zeile(ByVal Gruppe As Control, ByVal ParamArray Felder() As Control)
        Dim y As Integer = If(TypeOf Gruppe Is GroupBox, 22, 8)
        For Each Vorhanden As Control In Gruppe.Controls
            y = Math.Max(y, Vorhanden.Bottom + 4)
        Next
        Dim x As Integer = 8
        For i As Integer = 0 To Felder.Length - 1
            Dim c As Control = Felder(i)
            Dim Breite As Integer = 100
            If Felder.Length = 1 Then
                Breite = 600
            ElseIf i = 0 AndAlso TypeOf c Is Label Then
                Breite = 270
            ElseIf TypeOf c Is CheckBox AndAlso i < Felder.Length - 1 AndAlso Not TypeOf Felder(i + 1) Is Label Then
                x = 280 : Breite = 20
            ElseIf TypeOf c Is CheckBox Then
                x = 304 : Breite = 20
            ElseIf TypeOf c Is ComboBox OrElse TypeOf c Is TextBox Then
                x = 304 : Breite = 300
            ElseIf TypeOf c Is NumericUpDown Then
                x = 304
            End If
            c.SetBounds(x, y, Breite, If(Felder.Length = 1 AndAlso TypeOf c Is Label, 36, 22))
            c.TabIndex = Gruppe.Controls.Count
            Gruppe.Controls.Add(c)
            x += Breite + 6
        Next
        If TypeOf Gruppe Is GroupBox Then Gruppe.Height = y + If(Felder.Length = 1, 36, 22) + 10
    End Sub

    'Herstellerdatenbank: Hersteller links, ihre Geräte daneben, die Knöpfe rechts.
    Friend Sub Datenbank(ByVal Rahmen As Infragistics.Win.Misc.UltraExpandableGroupBox, ByVal Feld As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel, ByVal Hersteller As TreeView, ByVal Geraete As TreeView, ByVal Uebernehmen As Button, ByVal Internet As Button, ByVal Hoehe As Integer, ByVal Bilder As ImageList)
        Hersteller.SetBounds(8, 4, 220, Hoehe)
        Geraete.SetBounds(234, 4, 260, Hoehe)
        Uebernehmen.SetBounds(500, 4, 110, 31)
        Internet.SetBounds(500, 41, 110, 31)
        Hersteller.ImageList = Bilder
        Geraete.ImageList = Bilder
        Feld.Dock = DockStyle.Fill
        Feld.Controls.AddRange(New Control() {Hersteller, Geraete, Uebernehmen, Internet})
        Rahmen.Controls.Add(Feld)
        Rahmen.Height = Hoehe + 34
    End Sub

End Module
