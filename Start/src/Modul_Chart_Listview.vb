Imports DLL_Structure.Class_Structure
Imports DLL_Structure.Class_Structure.VarZonen

Module Modul_Chart_Listview

#Region "Wärmeschutznachweis"

    ''' <summary>
    ''' Draws the monthly primary-energy chart of the project and saves it as an image. Typ selects
    ''' the results: 0 from VB_Allgemein.Nichtwohnbau, 1 from Nichtwohnbau_Einzonengebaeude, 2 from
    ''' Wohnbau_18599. Any other Typ leaves the chart without series, and the empty chart is still
    ''' saved.
    ''' </summary>
    Sub Chart_Projekt_Primaerenergie_zeichnen(ByVal Diagramm As dotnetCHARTING.WinForms.Chart, ByVal Typ As Single, ByVal Nummer As Single, ByVal Hoechstwert As Single)

        ' Every property this routine relies on is set on the Chart the caller passes in, so the
        ' result does not depend on earlier drawings except for properties this list leaves alone.
        ' The 4108 routines set the same list apart from XAxis.Label.Text, so a Chart drawn here
        ' and later handed to one of them keeps the month caption written here.
        With Diagramm
            ' The title joins two captions returned by MySprache with one space between them, the
            ' primary-energy caption first and the project caption second. The reference variant
            ' changes only the second part, so the project and reference images differ by title as
            ' well as by file name.
            .Title = MySprache(My.Settings.Beschriftung_Primaerenergie) & " " & MySprache(My.Settings.Beschriftung_Projekt)
            ' The title-box position, corner styles, shading modes, palette, axis scale and image
            ' format below are enum members picked by number through CType. The same numbers recur
            ' in every chart routine of this module, except the palette of the two monthly
            ' energy-carrier charts. A change to the look therefore has to be repeated in each
            ' routine to keep all images alike.
            .TitleBox.Position = CType(5, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Color = Color.Black
            ' The first argument of Color.FromArgb is the alpha channel, so 100 out of 255 makes
            ' the light grey title background partly see-through. The three 240 values are its
            ' red, green and blue parts.
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.CornerTopRight = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.Background.ShadingEffectMode = CType(5, dotnetCHARTING.WinForms.ShadingEffectMode)
            ' The template text is passed to the chart library unchanged. The names in the legend
            ' come from the series Name that getSeries sets, so they are the localised use labels
            ' that getData1 and its siblings obtain from MySprache.
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            .PaletteName = CType(29, dotnetCHARTING.WinForms.Palette)
            .YAxis.Scale = CType(4, dotnetCHARTING.WinForms.Scale)

            .ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
            ' The image size is fixed at 1000 by 400 pixels for all six monthly charts. Only the
            ' 4108 routines take their size from the caller through Breite and Hoehe.
            .Size = New Size(1000, 400)

            ' This caption only labels the axis. The month names under the bars come from the
            ' element names that getSeries assigns, and both are looked up through MySprache.
            .XAxis.Label.Text = MySprache(My.Settings.Beschriftung_Monate)
            ' The unit text kWh is a literal and does not pass through MySprache, unlike the title
            ' and the axis caption.
            .YAxis.Label.Text = "kWh"

            ' Leaves 1000 kWh of room above the highest value. With Hoechstwert 12500 the axis
            ' ends at 13500.
            .YAxis.Maximum = Hoechstwert + 1000

            ' The same Chart may be drawn more than once. Without this Clear, series from the
            ' previous call would stay next to the new ones.
            .SeriesCollection.Clear()

            ' Typ is a Single, so each Case compares by numeric value. 1.0 selects the second
            ' branch, while 1.5 or -1 matches no Case and leaves the cleared chart with no series.
            Select Case Typ
                Case 0
                    ' getData1 builds a new SeriesCollection on every call and reads the results
                    ' as they stand at that moment. Each element stores a plain number, so results
                    ' calculated later appear only after this routine runs again.
                    .SeriesCollection.Add(getData1())
                Case 1
                    .SeriesCollection.Add(getData3())
                Case 2
                    .SeriesCollection.Add(getData13())
            End Select

            ' TempDirectory, FileName and ImageFormat must be set before SaveImage, and the saved
            ' image shows the series added above.
            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            ' Nummer is appended as text, so 3 gives "Chart_Primaerenergie_Projekt_3".
            ' Chart_Projekt_Primaerenergie_4108_zeichnen writes the same name, so for the same
            ' Nummer the later call replaces the earlier image.
            .FileName = "Chart_Primaerenergie_Projekt_" & Nummer
            .ImageFormat = CType(0, dotnetCHARTING.WinForms.ImageFormat)

            ' SaveImage runs on every call, including a Typ that matched no Case. The file under
            ' this name therefore always holds the most recent drawing, whether it has series or
            ' not.
            .FileManager.SaveImage()

        End With

    End Sub

    ''' <summary>
    ''' Reference-building counterpart of the project primary-energy chart. Typ 0, 1 and 2 read the
    ''' reference records of the same three building kinds. Any other Typ saves an empty chart.
    ''' </summary>
    Sub Chart_Referenzgebaeude_Primaerenergie_zeichnen(ByVal Diagramm As dotnetCHARTING.WinForms.Chart, ByVal Typ As Single, ByVal Nummer As Single, ByVal Hoechstwert As Single)

        ' Apart from the second title caption, the three getData functions and the file name,
        ' every setting below matches Chart_Projekt_Primaerenergie_zeichnen. The project and
        ' reference images therefore share size, palette, transparency and axis layout.
        With Diagramm
            .Title = MySprache(My.Settings.Beschriftung_Primaerenergie) & " " & MySprache(My.Settings.Beschriftung_Referenz)
            .TitleBox.Position = CType(5, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.CornerTopRight = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.Background.ShadingEffectMode = CType(5, dotnetCHARTING.WinForms.ShadingEffectMode)
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            .PaletteName = CType(29, dotnetCHARTING.WinForms.Palette)
            .YAxis.Scale = CType(4, dotnetCHARTING.WinForms.Scale)

            .ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
            .Size = New Size(1000, 400)

            .XAxis.Label.Text = MySprache(My.Settings.Beschriftung_Monate)
            .YAxis.Label.Text = "kWh"

            ' Both primary-energy charts add the same 1000 kWh margin to whatever Hoechstwert they
            ' receive. If the caller passes the same Hoechstwert to both, their axes end at the
            ' same value. If each building gets its own maximum, each chart gets its own scale.
            .YAxis.Maximum = Hoechstwert + 1000

            ' The reference collections carry the same series names as the project ones, so series
            ' left over from an earlier call would duplicate every legend entry. Clearing first
            ' prevents that here as well.
            .SeriesCollection.Clear()

            ' The reference choices follow the project ones position for position: getData2,
            ' getData4 and getData14 stand where getData1, getData3 and getData13 stand. A further
            ' building kind has to be added to both routines under the same Typ value, or project
            ' and reference charts would read different kinds.
            Select Case Typ
                Case 0
                    .SeriesCollection.Add(getData2())
                Case 1
                    .SeriesCollection.Add(getData4())
                Case 2
                    .SeriesCollection.Add(getData14())
            End Select

            ' Every chart routine in this module writes into this same temp folder, so only the
            ' file names keep their images apart.
            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            ' This file name differs from the project chart, so both images can exist for the same
            ' Nummer.
            .FileName = "Chart_Primaerenergie_Referenzgebaeude_" & Nummer
            .ImageFormat = CType(0, dotnetCHARTING.WinForms.ImageFormat)

            .FileManager.SaveImage()

        End With

    End Sub

    ''' <summary>
    ''' Final-energy chart of the project. Typ 0, 1 and 2 pick the same building kinds as the
    ''' primary-energy chart, but read the Q_*_f_HW values.
    ''' </summary>
    Sub Chart_Projekt_Endenergie_zeichnen(ByVal Diagramm As dotnetCHARTING.WinForms.Chart, ByVal Typ As Single, ByVal Nummer As Single, ByVal Hoechstwert As Single)

        ' The final-energy charts use the same layout as the primary-energy charts. Only the title
        ' caption, the getData functions and the file-name prefix differ, so the images line up
        ' when shown side by side.
        With Diagramm
            .Title = MySprache(My.Settings.Beschriftung_Endenergie) & " " & MySprache(My.Settings.Beschriftung_Projekt)
            .TitleBox.Position = CType(5, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.CornerTopRight = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.Background.ShadingEffectMode = CType(5, dotnetCHARTING.WinForms.ShadingEffectMode)
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            .PaletteName = CType(29, dotnetCHARTING.WinForms.Palette)
            .YAxis.Scale = CType(4, dotnetCHARTING.WinForms.Scale)

            .ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
            .Size = New Size(1000, 400)

            .XAxis.Label.Text = MySprache(My.Settings.Beschriftung_Monate)
            .YAxis.Label.Text = "kWh"

            ' The margin is the same fixed 1000 kWh as in the primary-energy charts, whatever the
            ' size of the final-energy values. With Hoechstwert 300 the axis still ends at 1300.
            .YAxis.Maximum = Hoechstwert + 1000

            .SeriesCollection.Clear()

            ' The three choices read the Q_*_f_HW fields of the same building records that the
            ' primary-energy charts read, through getData9, getData11 and getData15. Their colours
            ' are the darker shades described on getData9.
            Select Case Typ
                Case 0
                    .SeriesCollection.Add(getData9())
                Case 1
                    .SeriesCollection.Add(getData11())
                Case 2
                    .SeriesCollection.Add(getData15())
            End Select

            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            ' This is the same name as in Chart_Projekt_Endenergie_4108_zeichnen, so for equal
            ' Nummer the later call replaces the file.
            .FileName = "Chart_Endenergie_Projekt_" & Nummer
            .ImageFormat = CType(0, dotnetCHARTING.WinForms.ImageFormat)

            .FileManager.SaveImage()

        End With

    End Sub

    ''' <summary>
    ''' Final-energy chart of the reference building. Any Typ other than 0, 1 or 2 saves an empty
    ''' chart.
    ''' </summary>
    Sub Chart_Referenzgebaeude_Endenergie_zeichnen(ByVal Diagramm As dotnetCHARTING.WinForms.Chart, ByVal Typ As Single, ByVal Nummer As Single, ByVal Hoechstwert As Single)

        With Diagramm
            .Title = MySprache(My.Settings.Beschriftung_Endenergie) & " " & MySprache(My.Settings.Beschriftung_Referenz)
            .TitleBox.Position = CType(5, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.CornerTopRight = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.Background.ShadingEffectMode = CType(5, dotnetCHARTING.WinForms.ShadingEffectMode)
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            .PaletteName = CType(29, dotnetCHARTING.WinForms.Palette)
            .YAxis.Scale = CType(4, dotnetCHARTING.WinForms.Scale)

            .ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
            .Size = New Size(1000, 400)

            .XAxis.Label.Text = MySprache(My.Settings.Beschriftung_Monate)
            .YAxis.Label.Text = "kWh"

            .YAxis.Maximum = Hoechstwert + 1000

            .SeriesCollection.Clear()

            ' getData10, getData12 and getData16 repeat getData9, getData11 and getData15 with the
            ' reference records. The series order and colours therefore match the project
            ' final-energy chart.
            Select Case Typ
                Case 0
                    .SeriesCollection.Add(getData10())
                Case 1
                    .SeriesCollection.Add(getData12())
                Case 2
                    .SeriesCollection.Add(getData16())
            End Select

            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            ' No routine in the 4108 region writes a reference-building file, so this name changes
            ' only when this routine runs.
            .FileName = "Chart_Endenergie_Referenzgebaeude_" & Nummer
            .ImageFormat = CType(0, dotnetCHARTING.WinForms.ImageFormat)

            .FileManager.SaveImage()

        End With

    End Sub

    ''' <summary>
    ''' Energy-carrier chart of the project. Its series carry no explicit colour, so the palette set
    ''' here decides their colours.
    ''' </summary>
    Sub Chart_Projekt_Energietraeger_zeichnen(ByVal Diagramm As dotnetCHARTING.WinForms.Chart, ByVal Typ As Single, ByVal Nummer As Single, ByVal Hoechstwert As Single)

        ' The energy-carrier charts differ from the use charts in where their series come from.
        ' Each Primaerenergiefaktor entry with a non-zero annual value becomes one series, instead
        ' of a fixed list of five uses.
        With Diagramm
            .Title = MySprache(My.Settings.Beschriftung_Energietraeger) & " " & MySprache(My.Settings.Beschriftung_Projekt)
            .TitleBox.Position = CType(5, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.CornerTopRight = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.Background.ShadingEffectMode = CType(5, dotnetCHARTING.WinForms.ShadingEffectMode)
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            ' Palette 20 is used only by the two monthly energy-carrier charts, while the 4108
            ' energy-carrier chart keeps 29 like the rest. getData5, getData7 and getData17 set no
            ' colour, so this palette alone colours their series.
            .PaletteName = CType(20, dotnetCHARTING.WinForms.Palette)
            .YAxis.Scale = CType(4, dotnetCHARTING.WinForms.Scale)
            .ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
            .Size = New Size(1000, 400)
            .XAxis.Label.Text = MySprache(My.Settings.Beschriftung_Monate)
            .YAxis.Label.Text = "kWh"

            ' This routine does not compute the maximum from the series it adds. Hoechstwert has
            ' to cover the largest monthly carrier value, or the tallest bars reach past the fixed
            ' axis end.
            .YAxis.Maximum = Hoechstwert + 1000

            .SeriesCollection.Clear()

            ' getData5, getData7 and getData17 run the same loop over PE_Ergebnis, so each of the
            ' three Typ values yields the same series here. The Typ check only decides whether any
            ' series are added at all.
            Select Case Typ
                Case 0
                    .SeriesCollection.Add(getData5())
                Case 1
                    .SeriesCollection.Add(getData7())
                Case 2
                    .SeriesCollection.Add(getData17())
            End Select

            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            ' This is the same name as in Chart_Projekt_Energietraeger_4108_zeichnen, so for equal
            ' Nummer the later call replaces the file.
            .FileName = "Chart_Energietraeger_Projekt_" & Nummer
            .ImageFormat = CType(0, dotnetCHARTING.WinForms.ImageFormat)

            .FileManager.SaveImage()
        End With

    End Sub

    ''' <summary>
    ''' Energy-carrier chart of the reference building. Which carriers appear depends on the
    ''' reference results, so the legend can differ from the project chart.
    ''' </summary>
    Sub Chart_Referenzgebaeude_Energietraeger_zeichnen(ByVal Diagramm As dotnetCHARTING.WinForms.Chart, ByVal Typ As Single, ByVal Nummer As Single, ByVal Hoechstwert As Single)

        With Diagramm
            .Title = MySprache(My.Settings.Beschriftung_Energietraeger) & " " & MySprache(My.Settings.Beschriftung_Referenz)
            .TitleBox.Position = CType(5, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.CornerTopRight = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.Background.ShadingEffectMode = CType(5, dotnetCHARTING.WinForms.ShadingEffectMode)
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            .PaletteName = CType(20, dotnetCHARTING.WinForms.Palette)
            .YAxis.Scale = CType(4, dotnetCHARTING.WinForms.Scale)
            .ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
            .Size = New Size(1000, 400)
            .XAxis.Label.Text = MySprache(My.Settings.Beschriftung_Monate)
            .YAxis.Label.Text = "kWh"

            .YAxis.Maximum = Hoechstwert + 1000

            .SeriesCollection.Clear()

            ' Each branch reads PE_Ergebnis_Referenzgebaeude through getData6, getData8 or
            ' getData18. All three run the same filter, so again every accepted Typ gives
            ' identical series.
            Select Case Typ
                Case 0
                    .SeriesCollection.Add(getData6())
                Case 1
                    .SeriesCollection.Add(getData8())
                Case 2
                    .SeriesCollection.Add(getData18())
            End Select

            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            ' No 4108 routine writes this reference energy-carrier name, so only this routine
            ' replaces the file.
            .FileName = "Chart_Energietraeger_Referenzgebaeude_" & Nummer
            .ImageFormat = CType(0, dotnetCHARTING.WinForms.ImageFormat)

            .FileManager.SaveImage()
        End With


    End Sub

    ''' <summary>
    ''' Five project series, one per use. Each colour is set through Item(index) right after its
    ''' Add, so the index must follow the Add order; inserting a series shifts every colour after
    ''' it. The RGB values stay with the category, so each use keeps its colour across all
    ''' primary-energy charts.
    ''' </summary>
    Function getData1() As dotnetCHARTING.WinForms.SeriesCollection
        ' Assigning to the function name sets the value that is returned at End Function. The Add
        ' calls below then fill that same collection in place, and no Return statement is needed.
        getData1 = New dotnetCHARTING.WinForms.SeriesCollection

        ' Lighting is added first, so it becomes Item(0). getSeries turns the twelve monthly
        ' values of Q_l_p into twelve elements named after the months.
        getData1.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Nichtwohnbau.Q_l_p))
        ' The colour is set on the DefaultElement of the series, so it applies to all twelve month
        ' elements of this series rather than to a single bar.
        getData1.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 255)

        ' Hot water comes second and is therefore Item(1). Its yellow (255,255,0) recurs in every
        ' collection that has a hot-water series.
        getData1.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Nichtwohnbau.Q_w_p))
        getData1.Item(1).DefaultElement.Color = Color.FromArgb(255, 255, 0)

        ' Air handling sits at Item(2) in this order. The residential getData13 moves it to
        ' Item(4), so the index alone does not identify the category across collections.
        getData1.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Nichtwohnbau.Q_v_p))
        getData1.Item(2).DefaultElement.Color = Color.FromArgb(49, 255, 49)

        getData1.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Nichtwohnbau.Q_c_p))
        getData1.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 255)

        ' Heating is added last, at Item(4). A sixth use needs its own Add followed by an Item(5)
        ' colour line, so the existing indexes stay as they are.
        getData1.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Nichtwohnbau.Q_h_p))
        getData1.Item(4).DefaultElement.Color = Color.FromArgb(255, 99, 49)

    End Function

    ''' <summary>
    ''' Same five series and colours as getData1, taken from the reference building.
    ''' </summary>
    Function getData2() As dotnetCHARTING.WinForms.SeriesCollection

        ' The reference version reads Nichtwohnbau_Referenzgebaeude field for field. A change to
        ' the order or colours of getData1 has to be repeated here, or project and reference
        ' legends stop matching.
        getData2 = New dotnetCHARTING.WinForms.SeriesCollection

        getData2.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_l_p))
        getData2.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 255)

        getData2.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_w_p))
        getData2.Item(1).DefaultElement.Color = Color.FromArgb(255, 255, 0)

        getData2.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_v_p))
        getData2.Item(2).DefaultElement.Color = Color.FromArgb(49, 255, 49)

        getData2.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_c_p))
        getData2.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 255)

        getData2.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_h_p))
        getData2.Item(4).DefaultElement.Color = Color.FromArgb(255, 99, 49)

    End Function

    ''' <summary>
    ''' Same five series and colours as getData1, taken from the single-zone building.
    ''' </summary>
    Function getData3() As dotnetCHARTING.WinForms.SeriesCollection

        ' The single-zone record Nichtwohnbau_Einzonengebaeude supplies the same five Q_*_p
        ' fields, so this function differs from getData1 only in the record it reads.
        getData3 = New dotnetCHARTING.WinForms.SeriesCollection

        getData3.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_p))
        getData3.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 255)

        getData3.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_p))
        getData3.Item(1).DefaultElement.Color = Color.FromArgb(255, 255, 0)

        getData3.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_p))
        getData3.Item(2).DefaultElement.Color = Color.FromArgb(49, 255, 49)

        getData3.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_p))
        getData3.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 255)

        getData3.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_p))
        getData3.Item(4).DefaultElement.Color = Color.FromArgb(255, 99, 49)

    End Function

    ''' <summary>
    ''' Same five series and colours as getData1, taken from the reference of the single-zone
    ''' building.
    ''' </summary>
    Function getData4() As dotnetCHARTING.WinForms.SeriesCollection

        ' This is the Typ 1 choice of the reference primary-energy chart. It mirrors getData3 with
        ' the single-zone reference record.
        getData4 = New dotnetCHARTING.WinForms.SeriesCollection

        getData4.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_p))
        getData4.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 255)

        getData4.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_p))
        getData4.Item(1).DefaultElement.Color = Color.FromArgb(255, 255, 0)

        getData4.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_v_p))
        getData4.Item(2).DefaultElement.Color = Color.FromArgb(49, 255, 49)

        getData4.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_p))
        getData4.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 255)

        getData4.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_p))
        getData4.Item(4).DefaultElement.Color = Color.FromArgb(255, 99, 49)

    End Function

    ''' <summary>
    ''' The loop includes VB_Anzahl_Primaerenergiefaktoren itself, so the factor array needs that
    ''' many entries plus one. Factors whose annual project value Jahr is exactly 0 get no series
    ''' and no legend entry; negative values still count.
    ''' </summary>
    Function getData5() As dotnetCHARTING.WinForms.SeriesCollection

        ' The collection starts empty and the loop adds only matching factors. If every Jahr is 0,
        ' an empty collection is returned and the chart is saved with no series.
        getData5 = New dotnetCHARTING.WinForms.SeriesCollection

        ' i is declared by the For statement with the type of its bounds. The series follow the
        ' index order of Primaerenergiefaktor, so the legend lists carriers in table order, not by
        ' size.
        For i = 0 To VB_Anzahl_Primaerenergiefaktoren

            ' Comparison binds tighter than Not in Visual Basic, so this reads Not (Jahr = 0). A
            ' Jahr of 0 skips the factor, while 0.001 or -12 keeps it.
            If Not VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis.Jahr = 0 Then
                ' The factor Name goes into the legend as stored, without MySprache, unlike the
                ' use labels in getData1. The whole PE_Ergebnis record is passed so that getSeries
                ' can read its twelve months.
                getData5.Add(getSeries(VB_Konstante.Primaerenergiefaktor(i).Name, VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis))
            End If

        Next

    End Function

    ''' <summary>
    ''' Same filter as getData5, applied to the reference results. So the carrier list, and the
    ''' order of series, can differ from the project chart.
    ''' </summary>
    Function getData6() As dotnetCHARTING.WinForms.SeriesCollection

        getData6 = New dotnetCHARTING.WinForms.SeriesCollection

        For i = 0 To VB_Anzahl_Primaerenergiefaktoren

            ' The filter reads the reference Jahr. A carrier with a project Jahr of 500 and a
            ' reference Jahr of 0 therefore appears in the project carrier chart but not in this
            ' one.
            If Not VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude.Jahr = 0 Then
                getData6.Add(getSeries(VB_Konstante.Primaerenergiefaktor(i).Name, VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude))
            End If

        Next

    End Function

    ''' <summary>
    ''' Reads the project PE_Ergebnis of every factor with a non-zero Jahr. This is the Typ 1 choice
    ''' of the project energy-carrier chart.
    ''' </summary>
    Function getData7() As dotnetCHARTING.WinForms.SeriesCollection

        ' The body matches getData5 line for line: the same loop bound, the same non-zero filter
        ' on Jahr and the same PE_Ergebnis record.
        getData7 = New dotnetCHARTING.WinForms.SeriesCollection

        For i = 0 To VB_Anzahl_Primaerenergiefaktoren

            If Not VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis.Jahr = 0 Then
                getData7.Add(getSeries(VB_Konstante.Primaerenergiefaktor(i).Name, VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis))
            End If

        Next

    End Function

    ''' <summary>
    ''' Reads the reference PE_Ergebnis of every factor with a non-zero Jahr. This is the Typ 1
    ''' choice of the reference energy-carrier chart.
    ''' </summary>
    Function getData8() As dotnetCHARTING.WinForms.SeriesCollection

        ' The body matches getData6, so the reference carrier list is the same whichever Typ
        ' selects it.
        getData8 = New dotnetCHARTING.WinForms.SeriesCollection

        For i = 0 To VB_Anzahl_Primaerenergiefaktoren

            If Not VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude.Jahr = 0 Then
                getData8.Add(getSeries(VB_Konstante.Primaerenergiefaktor(i).Name, VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude))
            End If

        Next

    End Function

    ''' <summary>
    ''' Final-energy series use the same hues as the primary-energy series with one 255 channel
    ''' lowered to 205. For example, lighting goes from (0,156,255) to (0,156,205) and heating from
    ''' (255,99,49) to (205,99,49).
    ''' </summary>
    Function getData9() As dotnetCHARTING.WinForms.SeriesCollection

        ' The five uses are added in the same order as in getData1. Item(0) to Item(4) therefore
        ' name the same category in the primary-energy and final-energy collections of a building
        ' kind.
        getData9 = New dotnetCHARTING.WinForms.SeriesCollection

        ' Q_l_f_HW is the final-energy field of the lighting result, and getSeries turns its
        ' twelve months into elements.
        getData9.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Nichtwohnbau.Q_l_f_HW))
        getData9.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 205)

        getData9.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Nichtwohnbau.Q_w_f_HW))
        ' Hot water (255,255,0) has two 255 channels. Only the green one drops to 205, giving
        ' (255,205,0), so the shade stays yellow-orange rather than turning red.
        getData9.Item(1).DefaultElement.Color = Color.FromArgb(255, 205, 0)

        getData9.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Nichtwohnbau.Q_v_f_HW))
        getData9.Item(2).DefaultElement.Color = Color.FromArgb(49, 205, 49)

        getData9.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Nichtwohnbau.Q_c_f_HW))
        getData9.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 205)

        getData9.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Nichtwohnbau.Q_h_f_HW))
        ' Heating lowers red rather than blue, because red is its 255 channel: (255,99,49) becomes
        ' (205,99,49).
        getData9.Item(4).DefaultElement.Color = Color.FromArgb(205, 99, 49)

    End Function

    ''' <summary>
    ''' Same layout and colours as getData9, taken from the reference building.
    ''' </summary>
    Function getData10() As dotnetCHARTING.WinForms.SeriesCollection

        ' The reference final-energy collection mirrors getData9 with
        ' Nichtwohnbau_Referenzgebaeude, in the same order and colours.
        getData10 = New dotnetCHARTING.WinForms.SeriesCollection

        getData10.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_l_f_HW))
        getData10.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 205)

        getData10.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_w_f_HW))
        getData10.Item(1).DefaultElement.Color = Color.FromArgb(255, 205, 0)

        getData10.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_v_f_HW))
        getData10.Item(2).DefaultElement.Color = Color.FromArgb(49, 205, 49)

        getData10.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_c_f_HW))
        getData10.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 205)

        getData10.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Nichtwohnbau_Referenzgebaeude.Q_h_f_HW))
        getData10.Item(4).DefaultElement.Color = Color.FromArgb(205, 99, 49)

    End Function

    ''' <summary>
    ''' Same layout and colours as getData9, taken from the single-zone building.
    ''' </summary>
    Function getData11() As dotnetCHARTING.WinForms.SeriesCollection

        ' This is the Typ 1 choice of the project final-energy chart. It reads the single-zone
        ' record.
        getData11 = New dotnetCHARTING.WinForms.SeriesCollection

        getData11.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_f_HW))
        getData11.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 205)

        getData11.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_f_HW))
        getData11.Item(1).DefaultElement.Color = Color.FromArgb(255, 205, 0)

        getData11.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_f_HW))
        getData11.Item(2).DefaultElement.Color = Color.FromArgb(49, 205, 49)

        getData11.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_f_HW))
        getData11.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 205)

        getData11.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_f_HW))
        getData11.Item(4).DefaultElement.Color = Color.FromArgb(205, 99, 49)

    End Function

    ''' <summary>
    ''' Same layout and colours as getData9, taken from the reference of the single-zone building.
    ''' </summary>
    Function getData12() As dotnetCHARTING.WinForms.SeriesCollection

        ' This is the Typ 1 choice of the reference final-energy chart. It mirrors getData11 with
        ' the single-zone reference record.
        getData12 = New dotnetCHARTING.WinForms.SeriesCollection

        getData12.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_l_f_HW))
        getData12.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 205)

        getData12.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_f_HW))
        getData12.Item(1).DefaultElement.Color = Color.FromArgb(255, 205, 0)

        getData12.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_v_f_HW))
        getData12.Item(2).DefaultElement.Color = Color.FromArgb(49, 205, 49)

        getData12.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_c_f_HW))
        getData12.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 205)

        getData12.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_f_HW))
        getData12.Item(4).DefaultElement.Color = Color.FromArgb(205, 99, 49)

    End Function

#Region "18599"

    ''' <summary>
    ''' The residential order puts air handling last. Its green therefore moves to index 4 here,
    ''' while it sits at index 2 in getData1. Colours stay with the category, not with the position.
    ''' </summary>
    Function getData13() As dotnetCHARTING.WinForms.SeriesCollection

        ' Residential primary energy reads Wohnbau_18599. The series order is lighting, hot water,
        ' cooling, heating and air handling.
        getData13 = New dotnetCHARTING.WinForms.SeriesCollection

        getData13.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Wohnbau_18599.Q_l_p))
        getData13.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 255)

        getData13.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Wohnbau_18599.Q_w_p))
        getData13.Item(1).DefaultElement.Color = Color.FromArgb(255, 255, 0)

        getData13.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Wohnbau_18599.Q_c_p))
        ' Cooling moves up to Item(2) here and keeps its blue (49,50,255), which sits at Item(3)
        ' in getData1.
        getData13.Item(2).DefaultElement.Color = Color.FromArgb(49, 50, 255)

        getData13.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Wohnbau_18599.Q_h_p))
        getData13.Item(3).DefaultElement.Color = Color.FromArgb(255, 99, 49)

        getData13.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Wohnbau_18599.Q_v_p))
        getData13.Item(4).DefaultElement.Color = Color.FromArgb(49, 255, 49)

    End Function

    ''' <summary>
    ''' Same order and colours as getData13, taken from the residential reference building.
    ''' </summary>
    Function getData14() As dotnetCHARTING.WinForms.SeriesCollection

        ' Residential reference primary energy. Any change to getData13 has to be repeated here so
        ' the two legends stay identical.
        getData14 = New dotnetCHARTING.WinForms.SeriesCollection

        getData14.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_l_p))
        getData14.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 255)

        getData14.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_p))
        getData14.Item(1).DefaultElement.Color = Color.FromArgb(255, 255, 0)

        getData14.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p))
        getData14.Item(2).DefaultElement.Color = Color.FromArgb(49, 50, 255)

        getData14.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_p))
        getData14.Item(3).DefaultElement.Color = Color.FromArgb(255, 99, 49)

        getData14.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_p))
        getData14.Item(4).DefaultElement.Color = Color.FromArgb(49, 255, 49)

    End Function

    ''' <summary>
    ''' Residential final energy, in the same order as getData13 with the darker final-energy
    ''' shades.
    ''' </summary>
    Function getData15() As dotnetCHARTING.WinForms.SeriesCollection

        ' This is the Typ 2 choice of the project final-energy chart. It reads the Q_*_f_HW fields
        ' of Wohnbau_18599.
        getData15 = New dotnetCHARTING.WinForms.SeriesCollection

        getData15.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Wohnbau_18599.Q_l_f_HW))
        getData15.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 205)

        getData15.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Wohnbau_18599.Q_w_f_HW))
        getData15.Item(1).DefaultElement.Color = Color.FromArgb(255, 205, 0)

        getData15.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Wohnbau_18599.Q_c_f_HW))
        getData15.Item(2).DefaultElement.Color = Color.FromArgb(49, 50, 205)

        getData15.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Wohnbau_18599.Q_h_f_HW))
        getData15.Item(3).DefaultElement.Color = Color.FromArgb(205, 99, 49)

        getData15.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Wohnbau_18599.Q_v_f_HW))
        ' Air handling again comes last, now with the final-energy green (49,205,49).
        getData15.Item(4).DefaultElement.Color = Color.FromArgb(49, 205, 49)

    End Function

    ''' <summary>
    ''' Same as getData15, taken from the residential reference building.
    ''' </summary>
    Function getData16() As dotnetCHARTING.WinForms.SeriesCollection

        ' This is the Typ 2 choice of the reference final-energy chart. It mirrors getData15 field
        ' for field.
        getData16 = New dotnetCHARTING.WinForms.SeriesCollection

        getData16.Add(getSeries(MySprache(My.Settings.Beschriftung_Beleuchtung), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_l_f_HW))
        getData16.Item(0).DefaultElement.Color = Color.FromArgb(0, 156, 205)

        getData16.Add(getSeries(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_w_f_HW))
        getData16.Item(1).DefaultElement.Color = Color.FromArgb(255, 205, 0)

        getData16.Add(getSeries(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW))
        getData16.Item(2).DefaultElement.Color = Color.FromArgb(49, 50, 205)

        getData16.Add(getSeries(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_h_f_HW))
        getData16.Item(3).DefaultElement.Color = Color.FromArgb(205, 99, 49)

        getData16.Add(getSeries(MySprache(My.Settings.Beschriftung_Luftaufbereitung), VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_v_f_HW))
        getData16.Item(4).DefaultElement.Color = Color.FromArgb(49, 205, 49)

    End Function

    ''' <summary>
    ''' This is the Typ 2 choice of the project energy-carrier chart. It applies the same non-zero
    ''' Jahr filter to the project results.
    ''' </summary>
    Function getData17() As dotnetCHARTING.WinForms.SeriesCollection

        ' The body matches getData5 and getData7, so Typ 2 of the project carrier chart shows the
        ' same carriers as Typ 0 and 1.
        getData17 = New dotnetCHARTING.WinForms.SeriesCollection

        For i = 0 To VB_Anzahl_Primaerenergiefaktoren

            If Not VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis.Jahr = 0 Then
                getData17.Add(getSeries(VB_Konstante.Primaerenergiefaktor(i).Name, VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis))
            End If

        Next

    End Function

    ''' <summary>
    ''' This is the Typ 2 choice of the reference energy-carrier chart. It applies the same non-zero
    ''' Jahr filter to the reference results.
    ''' </summary>
    Function getData18() As dotnetCHARTING.WinForms.SeriesCollection

        ' The body matches getData6 and getData8.
        getData18 = New dotnetCHARTING.WinForms.SeriesCollection

        For i = 0 To VB_Anzahl_Primaerenergiefaktoren

            If Not VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude.Jahr = 0 Then
                getData18.Add(getSeries(VB_Konstante.Primaerenergiefaktor(i).Name, VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude))
            End If

        Next

    End Function

#End Region

#End Region

#Region "4108"

    ''' <summary>
    ''' The chart size comes from Breite and Hoehe instead of the fixed 1000 by 400. CInt rounds
    ''' half values to even, so 640.5 gives 640 and 641.5 gives 642. Series are added only for
    ''' Energiegesetz 2, 3, 7, 9, 11 and 13. For any other value the chart is cleared and saved with
    ''' no series.
    ''' </summary>
    Sub Chart_Projekt_Primaerenergie_4108_zeichnen(ByVal Diagramm As dotnetCHARTING.WinForms.Chart, ByVal Nummer As Single, ByVal Hoechstwert As Single, ByVal Breite As Single, ByVal Hoehe As Single)

        ' The 4108 charts take no Typ. The building record is always VB_Allgemein.Wohnbau, and
        ' each series holds a Projekt element and, for some laws, a Referenzgebaeude element
        ' instead of twelve months.
        With Diagramm
            ' The title carries no project or reference suffix, because both appear in the same
            ' chart as separate elements of each series.
            .Title = MySprache(My.Settings.Beschriftung_Primaerenergie)
            .TitleBox.Position = CType(5, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.CornerTopRight = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.Background.ShadingEffectMode = CType(5, dotnetCHARTING.WinForms.ShadingEffectMode)
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            .PaletteName = CType(29, dotnetCHARTING.WinForms.Palette)
            .YAxis.Scale = CType(4, dotnetCHARTING.WinForms.Scale)

            .ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
            ' A Breite or Hoehe beyond the Integer range makes CInt throw an OverflowException
            ' before anything is saved.
            .Size = New Size(CInt(Breite), CInt(Hoehe))

            ' No X axis caption is set here. The categories are the Projekt and Referenzgebaeude
            ' element names from getSeries4108VB.
            .YAxis.Label.Text = "kWh"

            ' The same 1000 kWh margin applies, but Hoechstwert now has to cover the single values
            ' these series carry rather than monthly values.
            .YAxis.Maximum = Hoechstwert + 1000

            .SeriesCollection.Clear()

            ' This list of Energiegesetz values also appears in
            ' Chart_Projekt_Energietraeger_4108_zeichnen and getSeries4108VB. All three must stay
            ' equal, or a chart gets series whose reference elements are missing, or no series at
            ' all.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 2, 3, 7, 9, 11, 13
                    ' getData101 adds five series, the last of which is the modernisation
                    ' allowance with a value only on its reference element.
                    .SeriesCollection.Add(getData101())
            End Select

            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            .FileName = "Chart_Primaerenergie_Projekt_" & Nummer
            .ImageFormat = CType(0, dotnetCHARTING.WinForms.ImageFormat)

            ' The image is saved after the Energiegesetz check in every case, so for a law outside
            ' the list the file holds an empty chart.
            .FileManager.SaveImage()

        End With

    End Sub

    ''' <summary>
    ''' Unlike the primary-energy and energy-carrier variants, this chart checks no Energiegesetz
    ''' value; getData102 is always added. For laws outside the list, getSeries4108VB leaves out the
    ''' reference element, so only project bars are drawn.
    ''' </summary>
    Sub Chart_Projekt_Endenergie_4108_zeichnen(ByVal Diagramm As dotnetCHARTING.WinForms.Chart, ByVal Nummer As Single, ByVal Hoechstwert As Single, ByVal Breite As Single, ByVal Hoehe As Single)


        ' Apart from the title and the unconditional getData102, this routine matches the 4108
        ' primary-energy chart setting for setting, including the caller-given size.
        With Diagramm
            .Title = MySprache(My.Settings.Beschriftung_Endenergie)
            .TitleBox.Position = CType(5, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.CornerTopRight = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.Background.ShadingEffectMode = CType(5, dotnetCHARTING.WinForms.ShadingEffectMode)
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            .PaletteName = CType(29, dotnetCHARTING.WinForms.Palette)
            .YAxis.Scale = CType(4, dotnetCHARTING.WinForms.Scale)

            .ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
            .Size = New Size(CInt(Breite), CInt(Hoehe))

            .YAxis.Label.Text = "kWh"

            .YAxis.Maximum = Hoechstwert + 1000

            .SeriesCollection.Clear()

            ' With Energiegesetz 2 each of the four series gets two elements. With a value such as
            ' 5 each gets only the project element, because getSeries4108VB decides this.
            .SeriesCollection.Add(getData102())

            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            .FileName = "Chart_Endenergie_Projekt_" & Nummer
            .ImageFormat = CType(0, dotnetCHARTING.WinForms.ImageFormat)

            .FileManager.SaveImage()

        End With

    End Sub

    ''' <summary>
    ''' Draws the 4108 energy-carrier chart, in which each carrier used by either building becomes
    ''' one series with its annual project value and, for the listed Energiegesetz values, its
    ''' annual reference value. It writes the same file name as the monthly project energy-carrier
    ''' chart, so whichever of the two runs last decides the saved image.
    ''' </summary>
    Sub Chart_Projekt_Energietraeger_4108_zeichnen(ByVal Diagramm As dotnetCHARTING.WinForms.Chart, ByVal Nummer As Single, ByVal Hoechstwert As Single, ByVal Breite As Single, ByVal Hoehe As Single)

        With Diagramm
            .Title = MySprache(My.Settings.Beschriftung_Energietraeger)
            .TitleBox.Position = CType(5, dotnetCHARTING.WinForms.TitleBoxPosition)
            .TitleBox.Label.Color = Color.Black
            .TitleBox.Background.Color = Color.FromArgb(100, 240, 240, 240)
            .TitleBox.CornerTopLeft = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.CornerTopRight = CType(2, dotnetCHARTING.WinForms.BoxCorner)
            .TitleBox.Background.ShadingEffectMode = CType(5, dotnetCHARTING.WinForms.ShadingEffectMode)
            .LegendBox.Template = "%Icon %Name"
            .LegendBox.LabelStyle.Color = Color.Black
            .Use3D = True
            .DefaultElement.Transparency = 30
            ' This chart keeps palette 29 rather than the 20 of the monthly carrier charts.
            ' getData103 sets no colours, so the palette alone colours the carriers.
            .PaletteName = CType(29, dotnetCHARTING.WinForms.Palette)
            .YAxis.Scale = CType(4, dotnetCHARTING.WinForms.Scale)

            .ShadingEffectMode = CType(0, dotnetCHARTING.WinForms.ShadingEffectMode)
            .Size = New Size(CInt(Breite), CInt(Hoehe))

            .YAxis.Label.Text = "kWh"

            .YAxis.Maximum = Hoechstwert + 1000

            .SeriesCollection.Clear()

            ' Only the listed laws add series. For any other Energiegesetz value this chart is
            ' saved empty, whereas the final-energy chart still shows project bars.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 2, 3, 7, 9, 11, 13
                    .SeriesCollection.Add(getData103())
            End Select


            .TempDirectory = VB_Version.DatenPfadTemp & "\temp\"
            .FileName = "Chart_Energietraeger_Projekt_" & Nummer
            .ImageFormat = CType(0, dotnetCHARTING.WinForms.ImageFormat)

            .FileManager.SaveImage()
        End With

    End Sub

    ''' <summary>
    ''' Only zone 0 is read for hot water, heating and ventilation, while cooling has no zone index.
    ''' Each series holds one project value and one reference value, not monthly values.
    ''' </summary>
    Function getData101() As dotnetCHARTING.WinForms.SeriesCollection

        getData101 = New dotnetCHARTING.WinForms.SeriesCollection

        ' Zone is an inferred Integer fixed at 0. Changing it would switch the zone for hot water,
        ' heating and ventilation together, while cooling has no zone index to follow it.
        Dim Zone = 0

        ' The project and reference Q_p values go in as two Singles. getSeries4108VB decides
        ' whether the reference one becomes an element.
        getData101.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Zone).Q_p, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(Zone).Q_p))
        ' The colours repeat the primary-energy hues of getData1 for hot water, heating,
        ' ventilation and cooling, so a use keeps its colour in both chart families.
        getData101.Item(0).DefaultElement.Color = Color.FromArgb(255, 255, 0)

        getData101.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(Zone).Q_p, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_H(Zone).Q_p))
        getData101.Item(1).DefaultElement.Color = Color.FromArgb(255, 99, 49)

        ' Residential ventilation uses the Wohnungslueftung caption but the air-handling green
        ' (49,255,49) of the non-residential charts.
        getData101.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Wohnungslueftung), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(Zone).Q_p, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_V(Zone).Q_p))
        getData101.Item(2).DefaultElement.Color = Color.FromArgb(49, 255, 49)

        ' Q_C is read without a zone index, for the project and for the reference alike.
        getData101.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_C.Q_p, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_C.Q_p))
        getData101.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 255)

        ' The modernisation allowance is 0 for the project and Q_Zulage for the reference. With
        ' Q_Zulage 12 only the reference element of this series shows 12.
        getData101.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Modernisierungszulage), 0, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_Zulage))
        ' WhiteSmoke is a named near-white colour, which sets the allowance apart from the
        ' coloured uses.
        getData101.Item(4).DefaultElement.Color = Color.WhiteSmoke

    End Function

    ''' <summary>
    ''' Same four uses as getData101 but with final energy Q_f. There is no allowance series,
    ''' because the allowance is a primary-energy value.
    ''' </summary>
    Function getData102() As dotnetCHARTING.WinForms.SeriesCollection

        getData102 = New dotnetCHARTING.WinForms.SeriesCollection

        Dim Zone = 0

        ' Q_f replaces Q_p, but the colours stay the primary-energy hues rather than the darker
        ' final-energy shades of getData9.
        getData102.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Zone).Q_f, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(Zone).Q_f))
        getData102.Item(0).DefaultElement.Color = Color.FromArgb(255, 255, 0)

        getData102.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(Zone).Q_f, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_H(Zone).Q_f))
        getData102.Item(1).DefaultElement.Color = Color.FromArgb(255, 99, 49)

        getData102.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Wohnungslueftung), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(Zone).Q_f, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_V(Zone).Q_f))
        getData102.Item(2).DefaultElement.Color = Color.FromArgb(49, 255, 49)

        getData102.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_C.Q_f, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_C.Q_f))
        getData102.Item(3).DefaultElement.Color = Color.FromArgb(49, 50, 255)

    End Function

    ''' <summary>
    ''' One series per energy carrier, with the annual project and reference values side by side.
    ''' </summary>
    Function getData103() As dotnetCHARTING.WinForms.SeriesCollection

        ' Unlike getData5, this collection can hold a carrier that has zero project energy,
        ' because the filter below drops only factors that are zero for both buildings.
        getData103 = New dotnetCHARTING.WinForms.SeriesCollection

        ' Series follow the index order of Primaerenergiefaktor. Because the skip test looks at
        ' both buildings, the project and reference values of one carrier always sit in the same
        ' series.
        For i = 0 To VB_Anzahl_Primaerenergiefaktoren

            ' A factor is left out only when both its project and its reference annual values are
            ' zero. A carrier used by just one of the two buildings still gets a series, with 0
            ' for the other element.
            If VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis.Jahr = 0 And VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude.Jahr = 0 Then

                ' Nichts machen zwecks übereinstimmender Reihenfolge der Faktoren
            Else

                ' Only the annual value Jahr is plotted, so each carrier gives one project bar and
                ' at most one reference bar, not twelve monthly bars.
                getData103.Add(getSeries4108VB(VB_Konstante.Primaerenergiefaktor(i).Name, VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis.Jahr, VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude.Jahr))

            End If

        Next

    End Function

    ''' <summary>
    ''' The permitted value is placed on the reference element only: reference Q_p plus Q_Zulage, so
    ''' 80 plus 10 gives 90. The four uses that follow carry the project values, with 0 on the
    ''' reference element.
    ''' </summary>
    Function getData104() As dotnetCHARTING.WinForms.SeriesCollection

        getData104 = New dotnetCHARTING.WinForms.SeriesCollection

        Dim Zone = 0

        ' The Zulaessig series gets 0 as its project element, so it shows only on the reference
        ' side. Its height is the reference Q_p plus Q_Zulage.
        getData104.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Zulaessig), 0, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p + VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_Zulage))
        ' The pale green (200,255,200) marks the permitted value and is shared with getData105.
        getData104.Item(0).DefaultElement.Color = Color.FromArgb(200, 255, 200)

        ' Passing 0 as the reference value means the use bars carry project values only. For the
        ' listed Energiegesetz values a zero reference element is still added, as getSeries4108VB
        ' does for every series.
        getData104.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Warmwasser), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(Zone).Q_p, 0))
        getData104.Item(1).DefaultElement.Color = Color.FromArgb(255, 255, 0)

        getData104.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Heizung), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(Zone).Q_p, 0))
        getData104.Item(2).DefaultElement.Color = Color.FromArgb(255, 99, 49)

        getData104.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Wohnungslueftung), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(Zone).Q_p, 0))
        getData104.Item(3).DefaultElement.Color = Color.FromArgb(49, 255, 49)

        getData104.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Klima), VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_C.Q_p, 0))
        getData104.Item(4).DefaultElement.Color = Color.FromArgb(49, 50, 255)

    End Function

    ''' <summary>
    ''' The permitted value here is the reference Q_p without the allowance. The carriers follow
    ''' with their annual project values, using the same filter as getData103, so both list the same
    ''' carriers in the same order.
    ''' </summary>
    Function getData105() As dotnetCHARTING.WinForms.SeriesCollection

        getData105 = New dotnetCHARTING.WinForms.SeriesCollection

        ' Here the permitted value is the reference Q_p alone. With Q_p 80 and Q_Zulage 10 this
        ' series shows 80, where getData104 shows 90.
        getData105.Add(getSeries4108VB(MySprache(My.Settings.Beschriftung_Zulaessig), 0, VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p))
        getData105.Item(0).DefaultElement.Color = Color.FromArgb(200, 255, 200)

        For i = 0 To VB_Anzahl_Primaerenergiefaktoren

            If VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis.Jahr = 0 And VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis_Referenzgebaeude.Jahr = 0 Then

                ' Nichts machen zwecks übereinstimmender Reihenfolge der Faktoren
            Else

                ' Each carrier gets its annual project value and 0 on the reference side, so the
                ' reference column holds only the permitted value.
                getData105.Add(getSeries4108VB(VB_Konstante.Primaerenergiefaktor(i).Name, VB_Konstante.Primaerenergiefaktor(i).PE_Ergebnis.Jahr, 0))

            End If

        Next

    End Function

    ''' <summary>
    ''' Each series gets the project element first and, only for the listed Energiegesetz values,
    ''' the reference-building element second. A value of 0 still produces an element, so every
    ''' series has the same number of elements within one chart.
    ''' </summary>
    Function getSeries4108VB(ByVal Name As String, ByVal Projekt As Single, ByVal Referenzgebaeude As Single) As dotnetCHARTING.WinForms.Series

        ' A new Series is created per call. Its Name appears in the legend, and its element names
        ' become the categories of the chart.
        getSeries4108VB = New dotnetCHARTING.WinForms.Series

        getSeries4108VB.Name = Name


        ' The project element is always added first, even for a value of 0, so every series has at
        ' least one element.
        getSeries4108VB.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Projekt), Projekt))

        ' Energiegesetz is read from VB_Allgemein.Wohnbau_Allgemein at each call rather than
        ' passed in. It is the same field the 4108 chart routines test before they add series.
        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            Case 2, 3, 7, 9, 11, 13
                ' The reference element uses the caption Beschriftung_Referenzgebaeude, while the
                ' monthly chart titles use Beschriftung_Referenz.
                getSeries4108VB.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Referenzgebaeude), Referenzgebaeude))
        End Select


    End Function

#End Region

#Region "Allgemein"

    ''' <summary>
    ''' Every series gets the same twelve localised month labels in calendar order, January first.
    ''' The annual value Jahr is not plotted.
    ''' </summary>
    Function getSeries(ByVal Name As String, ByVal Value As VarErgebnisse) As dotnetCHARTING.WinForms.Series

        ' Value is a VarErgebnisse record. Only its twelve month fields are read, in calendar
        ' order.
        getSeries = New dotnetCHARTING.WinForms.Series

        ' Name becomes the legend text through the %Name part of the legend template set by the
        ' chart routines.
        getSeries.Name = Name


        ' All series receive the same twelve element names, so every series in a collection has
        ' the same categories in the same order.
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Jan), Value.Januar))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Feb), Value.Februar))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Mrz), Value.Maerz))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Apr), Value.April))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Mai), Value.Mai))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Jun), Value.Juni))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Jul), Value.Juli))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Aug), Value.August))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Sep), Value.September))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Okt), Value.Oktober))
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Nov), Value.November))
        ' Dezember is the twelfth and last element. No thirteenth element carries the annual
        ' value.
        getSeries.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Dez), Value.Dezember))

    End Function

    ''' <summary>
    ''' Mirrors getSeries with every month multiplied by -1, so 250 becomes -250. The labels and
    ''' their order are the same.
    ''' </summary>
    Function getSeriesNegativ(ByVal Name As String, ByVal Value As VarErgebnisse) As dotnetCHARTING.WinForms.Series

        ' The negative variant builds a new Series in the same way as getSeries, with Name used as
        ' the legend text.
        getSeriesNegativ = New dotnetCHARTING.WinForms.Series

        getSeriesNegativ.Name = Name


        ' Multiplying by -1 flips the sign both ways, so a negative month such as -40 becomes 40
        ' and a zero stays zero.
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Jan), -1 * Value.Januar))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Feb), -1 * Value.Februar))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Mrz), -1 * Value.Maerz))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Apr), -1 * Value.April))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Mai), -1 * Value.Mai))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Jun), -1 * Value.Juni))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Jul), -1 * Value.Juli))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Aug), -1 * Value.August))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Sep), -1 * Value.September))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Okt), -1 * Value.Oktober))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Nov), -1 * Value.November))
        getSeriesNegativ.Elements.Add(getElement(MySprache(My.Settings.Beschriftung_Dez), -1 * Value.Dezember))

    End Function

    ''' <summary>
    ''' Name is the category label of the bar, and Value becomes its height.
    ''' </summary>
    Function getElement(ByVal Name As String, ByVal Value As Single) As dotnetCHARTING.WinForms.Element

        getElement = New dotnetCHARTING.WinForms.Element

        getElement.Name = Name
        ' YValue receives the number itself, so a built chart does not change when the results
        ' record is recalculated later.
        getElement.YValue = Value

    End Function

#End Region

#Region "Listview"

    ''' <summary>
    ''' Rebuilds all columns and groups of the list. It must run before ListView_Aktualisieren,
    ''' because the rows look up their groups by position and the group collection is emptied and
    ''' refilled here.
    ''' </summary>
    Sub Listview_Projekt_vorbereiten(ByVal Listview As System.Windows.Forms.ListView)

        ' Both fonts are created on each call, and only one of them is assigned to the list,
        ' depending on MDI_Breite.
        Dim Schrift_Klein As New System.Drawing.Font("Arial", 8)
        Dim Schrift_Gross As New System.Drawing.Font("Arial", 9)

        Dim i = 2
        With Listview

            ' i scales every column width below. It is 0 together with the 8 pt font up to a width
            ' of 1000, and 10 together with the 9 pt font above that. Its start value of 2 is
            ' always replaced here.
            Select Case VB_Version.MDI_Breite
                ' The boundary is inclusive. MDI_Breite 1000 takes the small font and i 0, while
                ' 1001 takes the large font and i 10.
                Case Is <= 1000
                    i = 0
                    .Font = Schrift_Klein
                Case Else
                    i = 10
                    .Font = Schrift_Gross
            End Select

            ' BeginUpdate and EndUpdate bracket the rebuild, so the list is not redrawn after each
            ' column or group.
            .BeginUpdate()

            ' Clear runs first, so calling this routine again gives exactly fifteen columns rather
            ' than appending another set.
            With .Columns
                .Clear()
                ' The first column takes the width left over by the others. Across all fifteen
                ' columns the total is MDI_Breite - 135 + 2*i. With MDI_Breite 1000 and i 0, the
                ' first column is 285 and the total is 865. With MDI_Breite 1280 and i 10, the
                ' first column is 1280 - 715 - 160 = 405 and the total is 1165. The width stays
                ' positive only while MDI_Breite is above 715 (small font) or 875 (large font).
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), CInt(VB_Version.MDI_Breite - 715 - 16 * i), HorizontalAlignment.Left)
                ' The empty header sits over the formula symbol that every row builder writes as
                ' its first sub-item.
                .Add("", 50 + 4 * i, HorizontalAlignment.Left)
                ' The Gesamt column holds the annual value from ListViewItem, or the single value
                ' from ListViewItem8 and ListViewItem9. The other builders leave it empty.
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), 50 + 2 * i, HorizontalAlignment.Center)
                ' Each month column is 40 + i pixels wide: 40 with the small font and 50 with the
                ' large one. Together the twelve months take 480 or 600 pixels.
                .Add(MySprache(My.Settings.Beschriftung_Jan), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), 40 + i, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), 40 + i, HorizontalAlignment.Center)
                ' December is the fifteenth column. This matches the fifteen cells that every row
                ' builder except ListViewItem7 writes.
                .Add(MySprache(My.Settings.Beschriftung_Dez), 40 + i, HorizontalAlignment.Center)
            End With

            ' Only the position of each group matters to ListView_Aktualisieren, never its key.
            ' KeyG is position 0, KeyA is 1, Key1 is 2, and so on up to Key17 at 20. A new group
            ' belongs at the end; anywhere else, every Gruppe number in ListView_Aktualisieren has
            ' to be renumbered.
            With .Groups
                ' After Clear, this block leaves exactly twenty-one groups, at positions 0 to 20.
                .Clear()
                ' KeyG and KeyA take positions 0 and 1. ListView_Aktualisieren assigns groups from
                ' 2 upward, so these two receive no rows from this module.
                .Add("KeyG", MySprache(My.Settings.Beschriftung_View_Gesamtergebnisse))
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Allgemeines))
                ' Each header joins the fixed text DIN V 18599 Teil 2 with localised captions and
                ' ends with its unit in square brackets after three spaces.
                .Add("Key1", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Heizbedarf) & "   [kWh]")
                ' Positions 3 to 6 are the heat sinks and heat sources for heating, normal
                ' operation before weekend. ListView_Aktualisieren fills them as groups 3, 4, 5
                ' and 6.
                .Add("Key2", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Heizbedarf) & " - " & MySprache(My.Settings.Beschriftung_View_Waermesenken) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")   [kWh]")
                .Add("Key3", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Heizbedarf) & " - " & MySprache(My.Settings.Beschriftung_View_Waermesenken) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")   [kWh]")
                .Add("Key4", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Heizbedarf) & " - " & MySprache(My.Settings.Beschriftung_View_Waermequellen) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")   [kWh]")
                .Add("Key5", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Heizbedarf) & " - " & MySprache(My.Settings.Beschriftung_View_Waermequellen) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")   [kWh]")
                ' Position 7 is the cooling demand. Positions 8 to 11 are the cooling sinks and
                ' sources, again normal operation before weekend.
                .Add("Key6", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Kuehlbedarf) & "   [kWh]")
                .Add("Key7", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Kuehlbedarf) & " - " & MySprache(My.Settings.Beschriftung_View_Waermesenken) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")   [kWh]")
                .Add("Key8", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Kuehlbedarf) & " - " & MySprache(My.Settings.Beschriftung_View_Waermesenken) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")   [kWh]")
                .Add("Key9", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Kuehlbedarf) & " - " & MySprache(My.Settings.Beschriftung_View_Waermequellen) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")   [kWh]")
                .Add("Key10", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Kuehlbedarf) & " - " & MySprache(My.Settings.Beschriftung_View_Waermequellen) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")   [kWh]")
                ' Positions 12 and 13 hold maximum heating output and its sinks in W/d.
                ' ListView_Aktualisieren fills them with January-only rows.
                .Add("Key11", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Maximale_Heizleistung) & "   [W/d]")
                .Add("Key12", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Maximale_Heizleistung) & " - " & MySprache(My.Settings.Beschriftung_View_Waermesenken) & "   [W/d]")
                ' Positions 14 to 16 hold maximum cooling output with its sinks and sources. Their
                ' rows show only July and September.
                .Add("Key11", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Maximale_Kuehlleistung) & "   [W/d]")
                .Add("Key12", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Maximale_Kuehlleistung) & " - " & MySprache(My.Settings.Beschriftung_View_Waermesenken) & "   [W/d]")
                .Add("Key13", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Maximale_Kuehlleistung) & " - " & MySprache(My.Settings.Beschriftung_View_Waermequellen) & "   [W/d]")
                ' Position 17 holds balance temperatures and position 18 holds heating and cooling
                ' times.
                .Add("Key14", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Bilanztemperaturen) & "   [°C]")
                .Add("Key15", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_View_Heiz_und_Kuehlzeiten) & "   [h]")
                ' Positions 19 and 20 hold the heat-transfer coefficients, normal operation before
                ' weekend. Position 20 receives rows only for zones with weekend use.
                .Add("Key16", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_Waermetransferkoeffizient) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")")
                .Add("Key17", "DIN V 18599 Teil 2 " & MySprache(My.Settings.Beschriftung_Waermetransferkoeffizient) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")")
            End With

            ' EndUpdate lets the list redraw once with the new columns and groups.
            .EndUpdate()

        End With

    End Sub

    ''' <summary>
    ''' Typ picks the zone record: 0 a project zone, 1 a reference-building zone, 2 the single-zone
    ''' building, 3 its reference, 4 the residential DIN V 18599 building and 5 its reference. Zone
    ''' is read only for Typ 0 and 1. As a Single it is converted to an array index with banker's
    ''' rounding, so 2.5 becomes 2. A Typ outside 0 to 5 leaves the list unchanged.
    ''' </summary>
    Sub Listview_Projekt_zeichnen(ByVal Listview As System.Windows.Forms.ListView, ByVal Typ As Single, ByVal Zone As Single)

        ' Typ is a Single, so 4.0 selects the residential record, but 4.5 matches no Case and the
        ' list keeps its previous rows.
        Select Case Typ
            Case 0
                ' VB_Zonen(Zone) must exist for the given index, or the lookup throws before
                ' ListView_Aktualisieren runs.
                ListView_Aktualisieren(Listview, VB_Zonen(Zone), 0)
            Case 1
                ' The reference-zone array is indexed with the same Zone number as the project
                ' array, so both need an entry at that index.
                ListView_Aktualisieren(Listview, VB_Zonen_Referenzgebaeude(Zone), 0)
            Case 2
                ' The single-zone record is passed ByRef, but ListView_Aktualisieren only reads
                ' it, so the module variable is never replaced.
                ListView_Aktualisieren(Listview, VB_Einzonengebaeude, 0)
            Case 3
                ListView_Aktualisieren(Listview, VB_Einzonengebaeude_Referenzgebaeude, 0)
            Case 4
                ' The residential records pass 1 as the last argument. That swaps the four-way
                ' split of internal heat sources for a single Q_L_WB row and selects the seasonal
                ' window-ventilation coefficients in group 19.
                ListView_Aktualisieren(Listview, VB_Wohnbau_18599, 1)
            Case 5
                ListView_Aktualisieren(Listview, VB_Wohnbau_18599_Referenzgebaeude, 1)
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds every row of the list from one zone record. Each row picks its group by position,
    ''' so the twenty-one groups from Listview_Projekt_vorbereiten must already exist. Typ 0 gives
    ''' the four-part split of internal sources and the plain window-ventilation coefficients, while
    ''' Typ 1 gives the single Q_L_WB row and the seasonal coefficients. Konditonierung decides
    ''' which heating and cooling blocks appear.
    ''' </summary>
    Private Sub ListView_Aktualisieren(ByVal Listview As System.Windows.Forms.ListView, ByRef Zone As VarZonen, ByVal Typ As Integer)

        ' Any exception thrown while the rows are built ends up in the empty Catch. The rows added
        ' up to that point stay in the list and nothing is reported to the caller.
        Try

            ' Colour roles in the list: Black marks group totals, Green marks sub-totals, Blue2
            ' marks the breakdown rows under a sub-total, and Red marks the normal and weekend
            ' shares of a demand.
            Dim Black As Color = Color.Black
            Dim Green As Color = Color.Green
            Dim Blue2 As Color = Color.SteelBlue
            Dim Red As Color = Color.DarkRed

            With Listview

                ' BeginUpdate holds redrawing while rows are removed and added. The matching
                ' EndUpdate is the last statement inside the Try.
                .BeginUpdate()

                ' The items are copied to an array first, because removing them while enumerating
                ' the live Items collection would change that collection under the loop.
                For Each Eintrag As System.Windows.Forms.ListViewItem In .Items.Cast(Of ListViewItem)().ToArray()
                    Eintrag.Remove()
                Next

                ' Every breakdown row below is guarded by this flag. It is True here, so all
                ' breakdown rows are always shown.
                Dim Optionale_Werte As Boolean = True

                ' Gruppe is a Single that is passed to the Integer Gruppe parameter of the row
                ' builders, so it is converted on each call. Its start value 1 is never used,
                ' because every branch below sets Gruppe before adding its first row.
                Dim Gruppe As Single = 1

                ' Konditonierung controls which blocks appear. The values 1 and 3 produce the
                ' heating blocks (groups 2 to 6, 12, 13 and the heating rows of 17 and 18). The
                ' values 2 and 3 produce the cooling blocks (groups 7 to 11, 14 to 16 and the
                ' cooling rows of 17 and 18). Any other value adds only the two placeholder rows
                ' in groups 2 and 7, plus the coefficients in group 19, which are always written.
                Select Case Zone.Konditonierung

                    ' Konditonierung 3 passes both this heating Select and the cooling Select
                    ' below, so a zone that heats and cools gets both sets of groups.
                    Case 1, 3   ' Heizen

                        Gruppe = 2

                        ' The heating-demand total is a Black row built by ListViewItem. Its
                        ' Gesamt column therefore holds the value from Jahressumme, and its months
                        ' show no decimals.
                        .Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Heizbedarf), "Q_h_b", "A39", Zone.Q_h_b, Black, Gruppe))
                        ' The normal and weekend shares of Q_h_b follow in Red. The stored weekend
                        ' heat uses ListViewItem2, so it shows two decimals and no total.
                        .Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Heizbedarf) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "Q_h_b_Nutz", "A40", Zone.Q_h_b_Normal, Red, Gruppe))
                        .Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Heizbedarf) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "Q_h_b_we", "A41", Zone.Q_h_b_WE, Red, Gruppe))
                        .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Gespeicherte_Waerme) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "Q_C_b_we", "A42", Zone.delta_Q_C_b_WE, Red, Gruppe))

                        ' Group 3 receives the heat sinks of normal operation, read from
                        ' Q_sink_Normal.
                        Gruppe = 3   ' Wärmesenken

                        ' This layout of sink rows (transmission, ventilation, internal,
                        ' radiation, storage) repeats for weekend heating (group 4), normal
                        ' cooling (group 8) and weekend cooling (group 9). A row added to one
                        ' block should be added to the others so the groups keep the same shape.
                        With Zone.Q_sink_Normal
                            ' Listview.Items is written in full inside this block. The inner With
                            ' points at Zone.Q_sink_Normal, so a bare .Items would refer to that
                            ' record instead of the list.
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermesenken), "Qsink", "A1", .Value, Black, Gruppe))
                            ' Each Green sub-total is followed by its Blue2 breakdown rows.
                            ' Transmission has four of them: external parts, unheated zones,
                            ' adjacent zones and the ground.
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermesenken), "Q_T", "A2", .Q_T.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A3", .Q_T.Q_T_e, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A4", .Q_T.Q_T_u, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A5", .Q_T.Q_T_z, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A6", .Q_T.Q_T_s, Blue2, Gruppe))
                            ' The ventilation sub-total is broken into infiltration, window
                            ' ventilation, mechanical ventilation and air exchange between zones.
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermesenken), "Q_V", "A7", .Q_V.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A8", .Q_V.Q_V_inf, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A9", .Q_V.Q_V_win, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_mech_Lueftung), "Q_V,mech", "A10", .Q_V.Q_V_mech, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A11", .Q_V.Q_V_z, Blue2, Gruppe))

                            ' Internal sinks split into the cooling-system, device and goods
                            ' parts.
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Interne_Waermesenken), "Q_I,sink", "A12", .Q_L_sink.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Kuehlsystem), "Q_I,sink,c", "A13", .Q_L_sink.Q_L_c, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Geraete), "Q_I,sink,fac", "A14", .Q_L_sink.Q_L_fac, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Gueter), "Q_I,sink,goods", "A15", .Q_L_sink.Q_L_goods, Blue2, Gruppe))

                            ' The radiation sinks list only the opaque part below their sub-total.
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Abstrahlungswaermesenken), "Q_S", "A16", .Q_S.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_opake_Bauteile), "Q_S,op", "A17", .Q_S.Q_S_op, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermespeicherung), "Q_c,sink", "A18", .Q_C_sink.Value, Green, Gruppe))

                        End With

                        ' The weekend groups 4 and 6 are filled only when the zone has weekend
                        ' use. The weekend demand rows in group 2 above are added regardless.
                        If Zone.Wochenendnutzung Then

                            ' Group 4 repeats the group 3 layout row for row, reading Q_sink_WE
                            ' instead of Q_sink_Normal.
                            Gruppe = 4    ' Wärmesenken am Wochenende

                            With Zone.Q_sink_WE
                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermesenken), "Qsink", "A1", .Value, Black, Gruppe))
                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermesenken), "Q_T", "A2", .Q_T.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A3", .Q_T.Q_T_e, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A4", .Q_T.Q_T_u, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A5", .Q_T.Q_T_z, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A6", .Q_T.Q_T_s, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermesenken), "Q_V", "A7", .Q_V.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A8", .Q_V.Q_V_inf, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A9", .Q_V.Q_V_win, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_mech_Lueftung), "Q_V,mech", "A10", .Q_V.Q_V_mech, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A11", .Q_V.Q_V_z, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Interne_Waermesenken), "Q_I,sink", "A12", .Q_L_sink.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Kuehlsystem), "Q_I,sink,c", "A13", .Q_L_sink.Q_L_c, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Geraete), "Q_I,sink,fac", "A14", .Q_L_sink.Q_L_fac, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Gueter), "Q_I,sink,goods", "A15", .Q_L_sink.Q_L_goods, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Abstrahlungswaermesenken), "Q_S", "A16", .Q_S.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_opake_Bauteile), "Q_S,op", "A17", .Q_S.Q_S_op, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermespeicherung), "Q_c,sink", "A18", .Q_C_sink.Value, Green, Gruppe))
                            End With

                        End If

                        ' Group 5 receives the heat sources of normal operation from
                        ' Q_source_Normal. Its rows start with solar gains, then transmission,
                        ' ventilation and internal sources.
                        Gruppe = 5

                        With Zone.Q_source_Normal
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermequellen), "Qsource", "A19", .Value, Black, Gruppe))
                            ' Solar gains list the transparent parts, the opaque parts and the
                            ' transparent-insulation part.
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Solare_Einstrahlung), "Q_S", "A20", .Q_S.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_transparente_Bauteile), "Q_S,tr", "A21", .Q_S.Q_S_tr, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_opake_Bauteile), "Q_S,op", "A22", .Q_S.Q_S_op, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_transparente_WD), "Q_S,op,TI", "A22", .Q_S.Q_S_ti, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermequellen), "Q_T", "A23", .Q_T.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A24", .Q_T.Q_T_e, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A25", .Q_T.Q_T_u, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A26", .Q_T.Q_T_z, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A27", .Q_T.Q_T_s, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermequellen), "Q_V", "A28", .Q_V.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A29", .Q_V.Q_V_inf, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A30", .Q_V.Q_V_win, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_mech_Lueftung), "Q_V,mech", "A31", .Q_V.Q_V_mech, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A32", .Q_V.Q_V_z, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A33", .Q_L_source.Value, Green, Gruppe))
                            ' With Typ 0 the internal sources are split into persons, lighting,
                            ' machines and goods. With Typ 1 only the Q_L_WB row on the next lines
                            ' is shown instead. The Q_L_h row after that appears for both.
                            If Typ = 0 Then
                                ' For Typ 0 the internal sources split into persons, lighting,
                                ' machines and goods.
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Personen), "Q_L,source,p", "A34", .Q_L_source.Q_L_p, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Beleuchtung), "Q_L,source,L", "A35", .Q_L_source.Q_L_L, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Maschinen), "Q_L,source,fac", "A36", .Q_L_source.Q_L_fac, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Gueter), "Q_L,source,goods", "A37", .Q_L_source.Q_L_goods, Blue2, Gruppe))
                            End If
                            ' This row replaces the four rows above for Typ 1. It uses the same
                            ' label as the sub-total row, and the symbol column tells them apart.
                            If Typ = 1 Then If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A37", .Q_L_source.Q_L_WB, Blue2, Gruppe))
                            ' The cooling-system source row is written for every Typ, after the
                            ' Typ 0 or Typ 1 rows.
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kuehlsysteme), "Q_L,source,h", "A34", .Q_L_source.Q_L_h, Blue2, Gruppe))

                        End With

                        If Zone.Wochenendnutzung Then

                            ' Group 6 repeats the group 5 layout with Q_source_WE, including the
                            ' same Typ 0 and Typ 1 split of internal sources.
                            Gruppe = 6 ' Wärmequellen am Wochenende

                            With Zone.Q_source_WE
                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermequellen), "Qsource", "A19", .Value, Black, Gruppe))
                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Solare_Einstrahlung), "Q_S", "A20", .Q_S.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_transparente_Bauteile), "Q_S,tr", "A21", .Q_S.Q_S_tr, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_opake_Bauteile), "Q_S,op", "A22", .Q_S.Q_S_op, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_transparente_WD), "Q_S,op,TI", "A22", .Q_S.Q_S_ti, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermequellen), "Q_T", "A23", .Q_T.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A24", .Q_T.Q_T_e, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A25", .Q_T.Q_T_u, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A26", .Q_T.Q_T_z, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A27", .Q_T.Q_T_s, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermequellen), "Q_V", "A28", .Q_V.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A29", .Q_V.Q_V_inf, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A30", .Q_V.Q_V_win, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_mech_Lueftung), "Q_V,mech", "A31", .Q_V.Q_V_mech, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A32", .Q_V.Q_V_z, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A33", .Q_L_source.Value, Green, Gruppe))
                                If Typ = 0 Then
                                    If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Personen), "Q_L,source,p", "A34", .Q_L_source.Q_L_p, Blue2, Gruppe))
                                    If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Beleuchtung), "Q_L,source,L", "A35", .Q_L_source.Q_L_L, Blue2, Gruppe))
                                    If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Maschinen), "Q_L,source,fac", "A36", .Q_L_source.Q_L_fac, Blue2, Gruppe))
                                    If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Gueter), "Q_L,source,goods", "A37", .Q_L_source.Q_L_goods, Blue2, Gruppe))
                                End If
                                If Typ = 1 Then If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A37", .Q_L_source.Q_L_WB, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kuehlsysteme), "Q_L,source,h", "A38", .Q_L_source.Q_L_h, Blue2, Gruppe))

                            End With

                        End If

                    ' A zone without heating gets only this one text row in group 2. The
                    ' heating-output, heating-temperature and heating-time blocks further down are
                    ' skipped as well.
                    Case Else

                        ' Group 2 still receives a row here, so a zone without heating shows the
                        ' heating-demand group with a single text line.
                        Gruppe = 2
                        .Items.Add(ListViewItem7(Listview, MySprache(My.Settings.Beschriftung_View_keine_Heizung), Black, Gruppe))

                End Select

                ' This second Select tests Konditonierung again, independently of the first, so
                ' the heating and cooling blocks are chosen separately.
                Select Case Zone.Konditonierung

                    Case 2, 3   ' Kühlen

                        ' Group 7 receives the cooling-demand total and its normal and weekend
                        ' shares. Unlike group 2, it has no stored-heat row.
                        Gruppe = 7

                        ' The cooling demand and its normal and weekend shares go to group 7. The
                        ' weekend share is added even without weekend use.
                        .Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Kuehlbedarf), "Q_c_b", "A43", Zone.Q_c_b, Black, Gruppe))
                        .Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Kuehlbedarf) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "Q_c_b_Nutz", "A44", Zone.Q_c_b_Normal, Red, Gruppe))
                        .Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Kuehlbedarf) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "Q_C_b_we", "A45", Zone.Q_c_b_WE, Red, Gruppe))

                        ' Group 8 lists the cooling sinks of normal operation with the same rows
                        ' as group 3, read from Q_sink_Kuehl_Normal.
                        Gruppe = 8

                        With Zone.Q_sink_Kuehl_Normal
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermesenken), "Qsink", "A1", .Value, Black, Gruppe))
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermesenken), "Q_T", "A2", .Q_T.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A3", .Q_T.Q_T_e, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A4", .Q_T.Q_T_u, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A5", .Q_T.Q_T_z, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A6", .Q_T.Q_T_s, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermesenken), "Q_V", "A7", .Q_V.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A8", .Q_V.Q_V_inf, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A9", .Q_V.Q_V_win, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_mech_Lueftung), "Q_V,mech", "A10", .Q_V.Q_V_mech, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A11", .Q_V.Q_V_z, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Interne_Waermesenken), "Q_I,sink", "A12", .Q_L_sink.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Kuehlsystem), "Q_I,sink,c", "A13", .Q_L_sink.Q_L_c, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Geraete), "Q_I,sink,fac", "A14", .Q_L_sink.Q_L_fac, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Gueter), "Q_I,sink,goods", "A15", .Q_L_sink.Q_L_goods, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Abstrahlungswaermesenken), "Q_S", "A16", .Q_S.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_opake_Bauteile), "Q_S,op", "A17", .Q_S.Q_S_op, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermespeicherung), "Q_c,sink", "A18", .Q_C_sink.Value, Green, Gruppe))

                        End With

                        ' Group 10 is filled before group 9. Each row is shown inside the group it
                        ' is assigned to, so only the order of rows within one group matters, not
                        ' the order in which groups are filled.
                        Gruppe = 10

                        ' Group 10 receives the cooling sources of normal operation, in the group
                        ' 5 layout.
                        With Zone.Q_source_Kuehl_Normal
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermequellen), "Qsource", "A19", .Value, Black, Gruppe))
                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Solare_Einstrahlung), "Q_S", "A20", .Q_S.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_transparente_Bauteile), "Q_S,tr", "A21", .Q_S.Q_S_tr, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_opake_Bauteile), "Q_S,op", "A22", .Q_S.Q_S_op, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_transparente_WD), "Q_S,op,TI", "A22", .Q_S.Q_S_ti, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermequellen), "Q_T", "A23", .Q_T.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A24", .Q_T.Q_T_e, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A25", .Q_T.Q_T_u, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A26", .Q_T.Q_T_z, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A27", .Q_T.Q_T_s, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermequellen), "Q_V", "A28", .Q_V.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A29", .Q_V.Q_V_inf, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A30", .Q_V.Q_V_win, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_mech_Lueftung), "Q_V,mech", "A31", .Q_V.Q_V_mech, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A32", .Q_V.Q_V_z, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A33", .Q_L_source.Value, Green, Gruppe))
                            If Typ = 0 Then
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Personen), "Q_L,source,p", "A34", .Q_L_source.Q_L_p, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Beleuchtung), "Q_L,source,L", "A35", .Q_L_source.Q_L_L, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Maschinen), "Q_L,source,fac", "A36", .Q_L_source.Q_L_fac, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Gueter), "Q_L,source,goods", "A37", .Q_L_source.Q_L_goods, Blue2, Gruppe))
                            End If
                            If Typ = 1 Then If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A37", .Q_L_source.Q_L_WB, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kuehlsysteme), "Q_L,source,h", "A34", .Q_L_source.Q_L_h, Blue2, Gruppe))

                        End With

                        ' Weekend cooling adds both its sink group (9) and its source group (11)
                        ' inside this one check.
                        If Zone.Wochenendnutzung Then

                            ' Group 9 repeats the group 8 layout for weekend cooling, read from
                            ' Q_sink_Kuehl_WE.
                            Gruppe = 9

                            With Zone.Q_sink_Kuehl_WE
                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermesenken), "Qsink", "A1", .Value, Black, Gruppe))
                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermesenken), "Q_T", "A2", .Q_T.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A3", .Q_T.Q_T_e, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A4", .Q_T.Q_T_u, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A5", .Q_T.Q_T_z, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A6", .Q_T.Q_T_s, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermesenken), "Q_V", "A7", .Q_V.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A8", .Q_V.Q_V_inf, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A9", .Q_V.Q_V_win, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_mech_Lueftung), "Q_V,mech", "A10", .Q_V.Q_V_mech, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A11", .Q_V.Q_V_z, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Interne_Waermesenken), "Q_I,sink", "A12", .Q_L_sink.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Kuehlsystem), "Q_I,sink,c", "A13", .Q_L_sink.Q_L_c, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Geraete), "Q_I,sink,fac", "A14", .Q_L_sink.Q_L_fac, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Gueter), "Q_I,sink,goods", "A15", .Q_L_sink.Q_L_goods, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Abstrahlungswaermesenken), "Q_S", "A16", .Q_S.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_opake_Bauteile), "Q_S,op", "A17", .Q_S.Q_S_op, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermespeicherung), "Q_c,sink", "A18", .Q_C_sink.Value, Green, Gruppe))
                            End With

                            ' Group 11 repeats the group 10 layout for the weekend cooling
                            ' sources.
                            Gruppe = 11

                            With Zone.Q_source_Kuehl_WE
                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Waermequellen), "Qsource", "A19", .Value, Black, Gruppe))
                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Solare_Einstrahlung), "Q_S", "A20", .Q_S.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_transparente_Bauteile), "Q_S,tr", "A21", .Q_S.Q_S_tr, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_opake_Bauteile), "Q_S,op", "A22", .Q_S.Q_S_op, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_transparente_WD), "Q_S,op,TI", "A22", .Q_S.Q_S_ti, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermequellen), "Q_T", "A23", .Q_T.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A24", .Q_T.Q_T_e, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A25", .Q_T.Q_T_u, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A26", .Q_T.Q_T_z, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A27", .Q_T.Q_T_s, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermequellen), "Q_V", "A28", .Q_V.Value, Green, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A29", .Q_V.Q_V_inf, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A30", .Q_V.Q_V_win, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_mech_Lueftung), "Q_V,mech", "A31", .Q_V.Q_V_mech, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A32", .Q_V.Q_V_z, Blue2, Gruppe))

                                Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A33", .Q_L_source.Value, Green, Gruppe))
                                If Typ = 0 Then
                                    If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Personen), "Q_L,source,p", "A34", .Q_L_source.Q_L_p, Blue2, Gruppe))
                                    If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Beleuchtung), "Q_L,source,L", "A35", .Q_L_source.Q_L_L, Blue2, Gruppe))
                                    If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Maschinen), "Q_L,source,fac", "A36", .Q_L_source.Q_L_fac, Blue2, Gruppe))
                                    If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Gueter), "Q_L,source,goods", "A37", .Q_L_source.Q_L_goods, Blue2, Gruppe))
                                End If
                                If Typ = 1 Then If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A37", .Q_L_source.Q_L_WB, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kuehlsysteme), "Q_L,source,h", "A38", .Q_L_source.Q_L_h, Blue2, Gruppe))

                            End With

                        End If

                    ' A zone without cooling gets only this one text row in group 7, with all
                    ' value columns blank.
                    Case Else

                        ' Group 7 receives only this text row when the zone does not cool, and the
                        ' cooling groups 8 to 11 stay empty.
                        Gruppe = 7
                        .Items.Add(ListViewItem7(Listview, MySprache(My.Settings.Beschriftung_View_keine_Kuehlung), Black, Gruppe))

                End Select

                ' This Select adds the maximum-heating-output blocks. It has no Case Else, so a
                ' zone without heating adds nothing to groups 12 and 13.
                Select Case Zone.Konditonierung

                    Case 1, 3

                        Gruppe = 12

                        ' Maximum heating output fills only the January column through
                        ' ListViewItem6, with no decimals.
                        .Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_Maximale_Heizleistung), "Q_h,max", "A39", Zone.Q_h_max, Black, Gruppe))

                        ' Group 13 receives Q_sink_Heiz through ListViewItem6, so each of its rows
                        ' shows its January value only.
                        Gruppe = 13

                        ' Q_sink_Heiz has no total row and no internal or radiation sinks. Only
                        ' the transmission and ventilation parts are listed, each with the January
                        ' value alone.
                        With Zone.Q_sink_Heiz

                            Listview.Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermesenken), "Q_T", "A2", .Q_T.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A3", .Q_T.Q_T_e, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A4", .Q_T.Q_T_u, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A5", .Q_T.Q_T_z, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A6", .Q_T.Q_T_s, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermesenken), "Q_V", "A7", .Q_V.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A8", .Q_V.Q_V_inf, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A9", .Q_V.Q_V_win, Blue2, Gruppe))
                            ' The mechanical-ventilation row uses the symbol Q_V,mech,min. This
                            ' group has no row for air exchange between zones.
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem6(Listview, MySprache(My.Settings.Beschriftung_View_durch_mech_Lueftung), "Q_V,mech,min", "A11", .Q_V.Q_V_mech, Blue2, Gruppe))

                        End With

                End Select

                ' This Select adds the maximum-cooling-output blocks. A zone without cooling adds
                ' nothing to groups 14 to 16.
                Select Case Zone.Konditonierung  ' Kühlen
                    Case 2, 3

                        Gruppe = 14

                        ' Maximum cooling output fills only the July and September columns through
                        ' ListViewItem3. All other months and the total stay blank.
                        .Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_Maximale_Kuehlleistung), "Q_c,max", "A39", Zone.Q_c_max, Black, Gruppe))

                        Gruppe = 15


                        ' Q_sink_Klima lists fewer parts than groups 8 and 9. It has no mechanical
                        ' ventilation row and no cooling-system sink row.
                        With Zone.Q_sink_Klima

                            ' Every row in this group goes through ListViewItem3, so only the July
                            ' and September columns are filled.
                            Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_Waermesenken), "Qsink", "A1", .Value, Black, Gruppe))
                            Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermesenken), "Q_T", "A2", .Q_T.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A3", .Q_T.Q_T_e, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A4", .Q_T.Q_T_u, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A5", .Q_T.Q_T_z, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A6", .Q_T.Q_T_s, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermesenken), "Q_V", "A7", .Q_V.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A8", .Q_V.Q_V_inf, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A9", .Q_V.Q_V_win, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A11", .Q_V.Q_V_z, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_Interne_Waermesenken), "Q_I,sink", "A12", .Q_L_sink.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Geraete), "Q_I,sink,fac", "A14", .Q_L_sink.Q_L_fac, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Kaelteeintrag_Gueter), "Q_I,sink,goods", "A15", .Q_L_sink.Q_L_goods, Blue2, Gruppe))

                        End With


                        Gruppe = 16


                        ' Group 16 receives Q_source_Klima. Its solar gains show the transparent
                        ' and opaque parts without the transparent-insulation row of groups 5 and
                        ' 10, and it has no cooling-system source row.
                        With Zone.Q_source_Klima

                            Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_Waermequellen), "Qsource", "A19", .Value, Black, Gruppe))
                            Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_Solare_Einstrahlung), "Q_S", "A20", .Q_S.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_transparente_Bauteile), "Q_S,tr", "A21", .Q_S.Q_S_tr, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_opake_Bauteile), "Q_S,op", "A22", .Q_S.Q_S_op, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_Transmissionswaermequellen), "Q_T", "A23", .Q_T.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Aussenbauteile), "Q_T,e", "A24", .Q_T.Q_T_e, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_unbeheizte_Zonen), "Q_T,u", "A25", .Q_T.Q_T_u, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_angrenzende_Zonen), "Q_T,z", "A26", .Q_T.Q_T_z, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_das_Erdreich), "Q_T,s", "A27", .Q_T.Q_T_s, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_Lueftungswaermequellen), "Q_V", "A28", .Q_V.Value, Green, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Infiltration), "Q_V,inf", "A29", .Q_V.Q_V_inf, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Fensterlueftung), "Q_V,win", "A30", .Q_V.Q_V_win, Blue2, Gruppe))
                            If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Luftaustausch_Zonen), "Q_V,z", "A32", .Q_V.Q_V_z, Blue2, Gruppe))

                            Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A33", .Q_L_source.Value, Green, Gruppe))
                            If Typ = 0 Then
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Personen), "Q_L,source,p", "A34", .Q_L_source.Q_L_p, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Beleuchtung), "Q_L,source,L", "A35", .Q_L_source.Q_L_L, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Maschinen), "Q_L,source,fac", "A36", .Q_L_source.Q_L_fac, Blue2, Gruppe))
                                If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_View_durch_Gueter), "Q_L,source,goods", "A37", .Q_L_source.Q_L_goods, Blue2, Gruppe))
                            End If
                            ' For Typ 1, Q_L_WB again replaces the four-part split, as in the
                            ' other source groups.
                            If Typ = 1 Then If Optionale_Werte Then Listview.Items.Add(ListViewItem3(Listview, MySprache(My.Settings.Beschriftung_Interne_Waermequellen), "Q_L,source", "A37", .Q_L_source.Q_L_WB, Blue2, Gruppe))

                        End With

                End Select

                ' Group 17 holds balance temperatures in °C. Rows here use two decimals, or one
                ' decimal for the design-temperature rows.
                Gruppe = 17

                ' Heating balance temperatures appear for Konditonierung 1 and 3, and the weekend
                ' row also needs weekend use.
                Select Case Zone.Konditonierung
                    Case 1, 3
                        .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Heizen) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "", "A46", Zone.Bilanzinnentemperatur_Heiz_Normal, Green, Gruppe))
                        If Zone.Wochenendnutzung Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Heizen) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "", "A47", Zone.Bilanzinnentemperatur_Heiz_WE, Green, Gruppe))
                End Select

                ' Cooling balance temperatures appear for Konditonierung 2 and 3, with the weekend
                ' row again tied to Wochenendnutzung.
                Select Case Zone.Konditonierung
                    Case 2, 3
                        .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Kuehlen) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "", "A48", Zone.Bilanzinnentemperatur_Kuehl_Normal, Green, Gruppe))
                        If Zone.Wochenendnutzung Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Kuehlen) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "", "A49", Zone.Bilanzinnentemperatur_Kuehl_WE, Green, Gruppe))
                End Select

                Select Case Zone.Konditonierung
                    Case 1, 3
                        ' The heating design temperatures show the January value with one decimal.
                        ' The outside value comes from
                        ' VB_Konstante.Strahlungsintensitaet.Temperatur. The cooling rows below
                        ' read the same record but show July and September instead.
                        .Items.Add(ListViewItem5(Listview, MySprache(My.Settings.Beschriftung_View_max_Heizleistung_Innen), "", "A49", Zone.Bilanzinnentemperatur_Heiz, Green, Gruppe))
                        ' The outside temperature does not depend on the zone, so every zone shows
                        ' the same VB_Konstante value in this row.
                        .Items.Add(ListViewItem5(Listview, MySprache(My.Settings.Beschriftung_View_max_Heizleistung_Aussen), "", "A49", VB_Konstante.Strahlungsintensitaet.Temperatur, Green, Gruppe))
                End Select

                Select Case Zone.Konditonierung
                    Case 2, 3
                        ' ListViewItem4 shows July and September with one decimal, in the same
                        ' columns that group 14 fills.
                        .Items.Add(ListViewItem4(Listview, MySprache(My.Settings.Beschriftung_View_max_Kuehlleistung_Innen), "", "A49", Zone.Bilanzinnentemperatur_Klima, Green, Gruppe))
                        .Items.Add(ListViewItem4(Listview, MySprache(My.Settings.Beschriftung_View_max_Kuehlleistung_Aussen), "", "A49", VB_Konstante.Strahlungsintensitaet.Temperatur, Green, Gruppe))
                End Select

                ' Group 18 holds heating and cooling times, operating days and running hours, all
                ' as monthly values with two decimals and no total.
                Gruppe = 18

                ' Heating times, operating days, running hours and ventilation days each get a
                ' normal row and, with weekend use, a weekend row directly below it.
                Select Case Zone.Konditonierung
                    Case 1, 3
                        .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Heizzeit) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "", "A49", Zone.Heizzeit_Normal, Green, Gruppe))
                        If Zone.Wochenendnutzung Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Heizzeit) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "", "A49", Zone.Heizzeit_WE, Green, Gruppe))

                        .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Betriebstage) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "", "A49", Zone.d_h_rB_Normal, Green, Gruppe))
                        If Zone.Wochenendnutzung Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Betriebstage) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "", "A49", Zone.d_h_rB_WE, Green, Gruppe))

                        .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Laufzeit) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "", "A49", Zone.t_h_rL_T_Normal, Green, Gruppe))
                        If Zone.Wochenendnutzung Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Laufzeit) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "", "A49", Zone.t_h_rL_T_WE, Green, Gruppe))

                        .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Betriebsstunden) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "", "A49", Zone.Betriebsstunden_Normal, Green, Gruppe))
                        If Zone.Wochenendnutzung Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Betriebsstunden) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "", "A49", Zone.Betriebsstunden_WE, Green, Gruppe))

                        ' The word Lüftung is written into the label as literal text outside
                        ' MySprache, so it stays the same in every language.
                        .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Betriebstage) & " Lüftung (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "", "A49", Zone.d_rv_mech_Normal, Green, Gruppe))
                        If Zone.Wochenendnutzung Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Betriebstage) & " Lüftung (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "", "A49", Zone.d_rv_mech_WE, Green, Gruppe))
                End Select

                ' Cooling contributes only the cooling-time rows to group 18.
                Select Case Zone.Konditonierung
                    Case 2, 3
                        .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Kuehlzeit) & " (" & MySprache(My.Settings.Beschriftung_Normalbetrieb) & ")", "", "A49", Zone.Kuehlzeit_Normal, Green, Gruppe))
                        If Zone.Wochenendnutzung Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_View_Kuehlzeit) & " (" & MySprache(My.Settings.Beschriftung_Wochenende) & ")", "", "A49", Zone.Kuehlzeit_WE, Green, Gruppe))
                End Select

                ' Group 19 holds single values such as the time constant and the H_T coefficients.
                ' ListViewItem8 writes each one into the Gesamt column with three decimals.
                Gruppe = 19

                ' These rows are written for every zone, whatever its Konditonierung.
                .Items.Add(ListViewItem8(Listview, MySprache(My.Settings.Beschriftung_Zeitkonstante), "", "A50", Zone.Tau, Black, Gruppe))
                ' This label is literal German text that is not looked up through MySprache. Its
                ' value comes from the normal-use profile Nutzungsprofil_Normal.
                .Items.Add(ListViewItem8(Listview, "Anteil mitbeheizte Fläche", "", "A50", Zone.Nutzungsprofil_Normal.Anteil_mitbeheizte_Flaeche, Black, Gruppe))
                .Items.Add(ListViewItem8(Listview, MySprache(My.Settings.Beschriftung_H_T_D), "H_T_D", "A50", Zone.H_T_D, Black, Gruppe))
                .Items.Add(ListViewItem8(Listview, MySprache(My.Settings.Beschriftung_H_T_UWB), "H_T_UWB", "A50", Zone.H_T_UWB, Black, Gruppe))
                .Items.Add(ListViewItem8(Listview, MySprache(My.Settings.Beschriftung_H_T_iu), "H_T_iu", "A50", Zone.H_T_iu, Black, Gruppe))
                .Items.Add(ListViewItem8(Listview, MySprache(My.Settings.Beschriftung_H_T_z), "H_T_z", "A50", Zone.H_T_z, Black, Gruppe))
                .Items.Add(ListViewItem8(Listview, MySprache(My.Settings.Beschriftung_H_T_s), "H_T_s", "A50", Zone.H_T_s, Black, Gruppe))

                '' Monatswerte anzeigen
                .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_H_V_inf), "H_V_inf", "A50", Zone.H_V_inf_Normal_Monatswerte, Black, Gruppe))
                ' Exactly one window-ventilation row is added for Typ 0 and 1. Typ 1 reads the
                ' seasonal values and Typ 0 the plain monthly ones.
                If Typ = 1 Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_H_V_win), "H_V_win", "A50", Zone.H_V_win_seasonal_Normal_Monatswerte, Black, Gruppe))
                If Typ = 0 Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_H_V_win), "H_V_win", "A50", Zone.H_V_win_Normal_Monatswerte, Black, Gruppe))
                ' The mechanical-ventilation coefficient row is added whatever the Typ.
                .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_H_V_mech), "H_V_mech", "A50", Zone.H_V_mech_Normal_Monatswerte, Black, Gruppe))

                ' Group 20 stays empty unless the zone has weekend use.
                If Zone.Wochenendnutzung Then
                    ' Group 20 mirrors the monthly coefficient rows of group 19 with the WE
                    ' records, and the label suffix (WE) marks them.
                    Gruppe = 20
                    .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_H_V_inf) & " (WE)", "H_V_inf", "A50", Zone.H_V_inf_WE_Monatswerte, Black, Gruppe))
                    If Typ = 1 Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_H_V_win) & " (WE)", "H_V_win", "A50", Zone.H_V_win_seasonal_WE_Monatswerte, Black, Gruppe))
                    If Typ = 0 Then .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_H_V_win) & " (WE)", "H_V_win", "A50", Zone.H_V_win_WE_Monatswerte, Black, Gruppe))
                    .Items.Add(ListViewItem2(Listview, MySprache(My.Settings.Beschriftung_H_V_mech) & " (WE)", "H_V_mech", "A50", Zone.H_V_mech_WE_Monatswerte, Black, Gruppe))
                End If

                ' EndUpdate lets the list redraw once with all the new rows.
                .EndUpdate()

            End With

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds one row of fifteen cells matching the columns from Listview_Projekt_vorbereiten:
    ''' label, formula symbol, the value from Jahressumme, then January to December. FormatNumber
    ''' with 0 decimals follows the regional settings, so 12345.6 becomes "12,346" or "12.346".
    ''' </summary>
    Function ListViewItem(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem

        ' Each call returns a new item, which the caller adds to Listview.Items. Inside this body
        ' the name ListViewItem refers to the return value, not to the type.
        ListViewItem = New System.Windows.Forms.ListViewItem

        ' Text fills the first column, the label. The SubItems fill the remaining fourteen columns
        ' in order.
        ListViewItem.Text = Text
        With ListViewItem.SubItems
            .Add(Formelzeichen)
            ' The Gesamt cell holds whatever Jahressumme returns for Werte, rounded to no decimals
            ' for display.
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 0))
            .Add(FormatNumber(Werte.Februar, 0))
            .Add(FormatNumber(Werte.Maerz, 0))
            .Add(FormatNumber(Werte.April, 0))
            .Add(FormatNumber(Werte.Mai, 0))
            .Add(FormatNumber(Werte.Juni, 0))
            .Add(FormatNumber(Werte.Juli, 0))
            .Add(FormatNumber(Werte.August, 0))
            .Add(FormatNumber(Werte.September, 0))
            .Add(FormatNumber(Werte.Oktober, 0))
            .Add(FormatNumber(Werte.November, 0))
            .Add(FormatNumber(Werte.Dezember, 0))
        End With

        ' ForeColor carries the colour role that the caller chose, such as Black for a group
        ' total.
        ListViewItem.ForeColor = Farbe
        ' Tag keeps a short code string such as A39. Nothing in this module reads it back.
        ListViewItem.Tag = Tag
        ' Groups(Gruppe) picks a group by its position, not by its key. Every Gruppe value in
        ' ListView_Aktualisieren must therefore match the order in which
        ' Listview_Projekt_vorbereiten adds the groups. Gruppe 2 is the first DIN V 18599 group
        ' (heating demand) and 20 is the last (weekend heat-transfer coefficients). Inserting or
        ' removing a group there shifts every row built here into the wrong group.
        ListViewItem.Group = Listview.Groups(Gruppe)

    End Function

    ''' <summary>
    ''' Same fifteen cells as ListViewItem, but the Gesamt column stays empty and the months show
    ''' two decimals; 19.456 becomes "19.46". Used for temperatures, times and monthly coefficients.
    ''' </summary>
    Function ListViewItem2(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem

        ListViewItem2 = New System.Windows.Forms.ListViewItem

        ' The same number of decimals applies to every month below.
        Dim Nachkommastellen = 2

        ListViewItem2.Text = Text
        With ListViewItem2.SubItems
            .Add(Formelzeichen)
            ' The empty string keeps the Gesamt column blank, so January still lands in the fourth
            ' column.
            .Add("")
            .Add(FormatNumber(Werte.Januar, Nachkommastellen))
            .Add(FormatNumber(Werte.Februar, Nachkommastellen))
            .Add(FormatNumber(Werte.Maerz, Nachkommastellen))
            .Add(FormatNumber(Werte.April, Nachkommastellen))
            .Add(FormatNumber(Werte.Mai, Nachkommastellen))
            .Add(FormatNumber(Werte.Juni, Nachkommastellen))
            .Add(FormatNumber(Werte.Juli, Nachkommastellen))
            .Add(FormatNumber(Werte.August, Nachkommastellen))
            .Add(FormatNumber(Werte.September, Nachkommastellen))
            .Add(FormatNumber(Werte.Oktober, Nachkommastellen))
            .Add(FormatNumber(Werte.November, Nachkommastellen))
            .Add(FormatNumber(Werte.Dezember, Nachkommastellen))
        End With

        ListViewItem2.ForeColor = Farbe
        ListViewItem2.Tag = Tag
        ' Groups(Gruppe) picks the group by position here too, as in ListViewItem.
        ListViewItem2.Group = Listview.Groups(Gruppe)

    End Function

    ''' <summary>
    ''' The Gesamt cell and January to June are seven empty cells, so the eighth value after the
    ''' symbol lands in the July column and the tenth in September. Both are shown with no decimals.
    ''' </summary>
    Function ListViewItem3(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem

        ListViewItem3 = New System.Windows.Forms.ListViewItem

        ListViewItem3.Text = Text
        With ListViewItem3.SubItems
            .Add(Formelzeichen)
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            ' With 1234.6 in Juli, the July cell shows 1,235 or 1.235, depending on the regional
            ' settings.
            .Add(FormatNumber(Werte.Juli, 0))
            .Add("")
            .Add(FormatNumber(Werte.September, 0))
            .Add("")
            .Add("")
            .Add("")
        End With

        ListViewItem3.ForeColor = Farbe
        ListViewItem3.Tag = Tag
        ListViewItem3.Group = Listview.Groups(Gruppe)

    End Function

    ''' <summary>
    ''' Same cell layout as ListViewItem3, showing July and September with one decimal.
    ''' </summary>
    Function ListViewItem4(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem

        ListViewItem4 = New System.Windows.Forms.ListViewItem

        ListViewItem4.Text = Text
        With ListViewItem4.SubItems
            .Add(Formelzeichen)
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            ' One decimal is shown here, so 23.46 appears as 23.5 or 23,5, depending on the
            ' regional settings.
            .Add(FormatNumber(Werte.Juli, 1))
            .Add("")
            .Add(FormatNumber(Werte.September, 1))
            .Add("")
            .Add("")
            .Add("")
        End With

        ListViewItem4.ForeColor = Farbe
        ListViewItem4.Tag = Tag
        ListViewItem4.Group = Listview.Groups(Gruppe)

    End Function

    ''' <summary>
    ''' Fills only the January column, with one decimal. The remaining eleven months stay blank.
    ''' </summary>
    Function ListViewItem5(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem

        ListViewItem5 = New System.Windows.Forms.ListViewItem

        ListViewItem5.Text = Text
        With ListViewItem5.SubItems
            .Add(Formelzeichen)
            .Add("")
            ' Januar goes to the fourth column, right after the blank Gesamt cell. A value of 4.26
            ' shows as 4.3 or 4,3.
            .Add(FormatNumber(Werte.Januar, 1))
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
        End With

        ListViewItem5.ForeColor = Farbe
        ListViewItem5.Tag = Tag
        ListViewItem5.Group = Listview.Groups(Gruppe)

    End Function

    ''' <summary>
    ''' Fills only the January column, with no decimals.
    ''' </summary>
    Function ListViewItem6(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem

        ListViewItem6 = New System.Windows.Forms.ListViewItem

        ListViewItem6.Text = Text
        With ListViewItem6.SubItems
            .Add(Formelzeichen)
            .Add("")
            ' A January value of 1520.4 shows as 1,520 or 1.520, depending on the regional
            ' settings.
            .Add(FormatNumber(Werte.Januar, 0))
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
        End With

        ListViewItem6.ForeColor = Farbe
        ListViewItem6.Tag = Tag
        ListViewItem6.Group = Listview.Groups(Gruppe)

    End Function

    ''' <summary>
    ''' Adds no sub-items, so every column after the label stays blank. The Tag is set to an empty
    ''' string.
    ''' </summary>
    Function ListViewItem7(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Farbe As Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem

        ' No sub-items are added, so the row has a single cell and the value columns show nothing.
        ListViewItem7 = New System.Windows.Forms.ListViewItem

        ListViewItem7.Text = Text

        ListViewItem7.ForeColor = Farbe
        ' Tag is an empty string here, rather than a code as in the other builders.
        ListViewItem7.Tag = ""
        ListViewItem7.Group = Listview.Groups(Gruppe)

    End Function

    ''' <summary>
    ''' Puts the single value Wert into the Gesamt column with three decimals, so 0.0456 becomes
    ''' "0.046". The months stay blank.
    ''' </summary>
    Function ListViewItem8(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Wert As Single, ByVal Farbe As Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem

        ListViewItem8 = New System.Windows.Forms.ListViewItem

        ListViewItem8.Text = Text
        With ListViewItem8.SubItems
            .Add(Formelzeichen)
            ' Wert goes straight into the Gesamt column as a single number. Jahressumme is not
            ' used, because there is no month record.
            .Add(FormatNumber(Wert, 3))
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
            .Add("")
        End With

        ListViewItem8.ForeColor = Farbe
        ListViewItem8.Tag = Tag
        ListViewItem8.Group = Listview.Groups(Gruppe)

    End Function

    ''' <summary>
    ''' Writes Wert into the Gesamt column and the twelve months next to it, all with two decimals.
    ''' </summary>
    Function ListViewItem9(ByVal Listview As System.Windows.Forms.ListView, ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Wert As Single, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As System.Windows.Forms.ListViewItem

        ListViewItem9 = New System.Windows.Forms.ListViewItem

        Dim Nachkommastellen = 2

        ListViewItem9.Text = Text
        With ListViewItem9.SubItems
            .Add(Formelzeichen)
            ' Unlike ListViewItem, the Gesamt cell shows the Wert passed in rather than
            ' Jahressumme of Werte, so the total and the months are not required to agree.
            .Add(FormatNumber(Wert, Nachkommastellen))
            .Add(FormatNumber(Werte.Januar, Nachkommastellen))
            .Add(FormatNumber(Werte.Februar, Nachkommastellen))
            .Add(FormatNumber(Werte.Maerz, Nachkommastellen))
            .Add(FormatNumber(Werte.April, Nachkommastellen))
            .Add(FormatNumber(Werte.Mai, Nachkommastellen))
            .Add(FormatNumber(Werte.Juni, Nachkommastellen))
            .Add(FormatNumber(Werte.Juli, Nachkommastellen))
            .Add(FormatNumber(Werte.August, Nachkommastellen))
            .Add(FormatNumber(Werte.September, Nachkommastellen))
            .Add(FormatNumber(Werte.Oktober, Nachkommastellen))
            .Add(FormatNumber(Werte.November, Nachkommastellen))
            .Add(FormatNumber(Werte.Dezember, Nachkommastellen))
        End With

        ListViewItem9.ForeColor = Farbe
        ListViewItem9.Tag = Tag
        ListViewItem9.Group = Listview.Groups(Gruppe)

    End Function

#End Region

End Module
