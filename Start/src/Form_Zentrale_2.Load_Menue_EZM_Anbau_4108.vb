' Three subs of the main form set up the shared UltraToolbarsManager1 ribbon and a few form
' controls for one mode each: Load_Menue_EZM, Load_Menue_Anbau and Load_Menue_4108. Each sub
' writes Visible or Enabled values straight onto named tabs, groups and tools. The ribbon
' therefore shows whatever the most recent call set, and anything a sub leaves untouched keeps the
' value from the call before it. The Group_Anlagentechnik_18599 group is emptied, refilled with a
' mode-specific tool list, and each new instance is sized Large. Load_Menue_4108 branches on
' Energiegesetz, and every sub ends by showing Chart1 and calling Load_Sprache.
Imports System

Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

#Region "Sub Load_Menue_EZM"
    ''' <summary>
    ''' Shows only Group_EZM on the 18599 general tab and the 18599 Anlagentechnik tab with three
    ''' tools. It hides the listed Energieberatung groups, shows the NWB usage-profile group, and
    ''' makes all six switch and label controls visible.
    ''' </summary>
    Sub Load_Menue_EZM()
        With UltraToolbarsManager1
            ' SharedProps holds the value for the tool in every place it appears on the toolbars,
            ' so one line covers all placements of that tool.
            .Tools("Menue_CAD_Import").SharedProps.Enabled = True

            'Willkommen
            .Tools("Menue_Drucken_NWB_18599").SharedProps.Visible = True
            ' Both WB variants are hidden explicitly because Load_Menue_4108 may have shown one of
            ' them, which leaves only the NWB 18599 print and certificate tools visible.
            .Tools("Menue_Drucken_WB_18599").SharedProps.Visible = False
            .Tools("Menue_Drucken_WB_4108").SharedProps.Visible = False


            .Tools("Energieausweis_NWB_18599").SharedProps.Visible = True

            .Tools("Energieausweis_WB_18599").SharedProps.Visible = False

            .Tools("Energieausweis_WB_4108").SharedProps.Visible = False


            .Ribbon.Tabs("Obermenue_Allgemeines_18599").Visible = True
            .Ribbon.Tabs("Obermenue_Allgemeines_4108").Visible = False

            ' The three groups on the 18599 general tab are set together so that exactly one,
            ' Group_EZM, is visible whatever mode ran before.
            .Ribbon.Tabs("Obermenue_Allgemeines_18599").Groups("Group_EZM").Visible = True
            .Ribbon.Tabs("Obermenue_Allgemeines_18599").Groups("Group_MZM").Visible = False
            .Ribbon.Tabs("Obermenue_Allgemeines_18599").Groups("Group_Anbau").Visible = False


            .Tools("Menue_Primaerenergiefaktoren_18599").SharedProps.Visible = True

            .Ribbon.Tabs("Obermenue_Bauteile").Visible = True

            ' Menue_Referenzfenster, Menue_TWD and Menue_Wintergarten are disabled here and in
            ' Load_Menue_Anbau. Only the first branch of Load_Menue_4108 enables all three.
            .Tools("Menue_Referenzfenster").SharedProps.Enabled = False
            .Tools("Menue_Raum").SharedProps.Enabled = True

            .Tools("Menue_TWD").SharedProps.Enabled = False
            .Tools("Menue_Wintergarten").SharedProps.Enabled = False


            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Visible = True
            .Ribbon.Tabs("Obermenue_Anlagentechnik_4108").Visible = False

            ' Clearing first makes the group hold exactly the three tools added next. Without it,
            ' the four-tool list from the second branch of Load_Menue_4108, including
            ' Menue_Lueftung_18599 and Menue_Klima_18599, would stay mixed in.
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.Clear()

            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Beleuchtung_18599")
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Heizung_18599")
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Warmwasser_18599")

            ' The size is set after AddTool because PreferredSizeOnRibbon lives on InstanceProps
            ' of the instances just added. Sizes applied in an earlier call belonged to instances
            ' that Clear removed.
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Beleuchtung_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Heizung_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Warmwasser_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large


            ' The tab stays visible but its three listed groups are hidden, and the KfW XML and
            ' ISFP tools are disabled together with their groups.
            .Ribbon.Tabs("Obermenue_Energieberatung").Visible = True
            .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_Energieberatung_Manuelle_Daten").Visible = False
            .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_KfW").Visible = False
            .Tools("Menue_KfW_XML").SharedProps.Enabled = False
            .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_ISFP").Visible = False
            .Tools("Menue_ISFP").SharedProps.Enabled = False


            .Ribbon.Tabs("Obermenue_Sommerlicher_Waermeschutz").Visible = True

            .Ribbon.Tabs("Obermenue_Datenbank").Visible = True
            ' Of the two usage-profile groups, only the NWB one is shown in this mode, and
            ' Vergleichsberechnungen is disabled.
            .Ribbon.Tabs("Obermenue_Datenbank").Groups("Group_Nutzungsprofile_NWB").Visible = True
            .Ribbon.Tabs("Obermenue_Datenbank").Groups("Group_Nutzungsprofile_WB").Visible = False
            .Tools("Vergleichsberechnungen").SharedProps.Enabled = False

            ' Load_Menue_Anbau hides all six of these controls and Load_Menue_4108 sets only the
            ' first four, so this sub is the one that shows all six again.
            Me.SwitchButton_Onlineberechnung.Visible = True
            Me.Label_Onlineberechnung.Visible = True
            Me.SwitchButton_Iteration.Visible = True
            Me.Label_Iteration.Visible = True

            Me.SwitchButton_EnEV_KfW.Visible = True
            Me.Label_Anzeige.Visible = True
        End With

        Me.Chart1.Visible = True

        ' Load_Sprache runs last, after every visibility and tool change for the mode is in place.
        Load_Sprache()
    End Sub

#End Region

#Region "Sub Load_Menue_Anbau"
    ''' <summary>
    ''' Reduces the ribbon for this mode. It shows only Group_Anbau on the 18599 general tab, hides
    ''' both Anlagentechnik tabs and the Energieberatung tab, and hides all six switch and label
    ''' controls.
    ''' </summary>
    Sub Load_Menue_Anbau()
        With UltraToolbarsManager1
            ' CAD import is disabled only in this mode, while the other two subs enable it.
            .Tools("Menue_CAD_Import").SharedProps.Enabled = False

            'Willkommen
            .Tools("Menue_Drucken_NWB_18599").SharedProps.Visible = True
            .Tools("Menue_Drucken_WB_18599").SharedProps.Visible = False
            .Tools("Menue_Drucken_WB_4108").SharedProps.Visible = False


            ' All three certificate tools are hidden, while the NWB 18599 print tool above stays
            ' visible.
            .Tools("Energieausweis_NWB_18599").SharedProps.Visible = False

            .Tools("Energieausweis_WB_18599").SharedProps.Visible = False

            .Tools("Energieausweis_WB_4108").SharedProps.Visible = False


            .Ribbon.Tabs("Obermenue_Allgemeines_18599").Visible = True
            .Ribbon.Tabs("Obermenue_Allgemeines_4108").Visible = False

            .Ribbon.Tabs("Obermenue_Allgemeines_18599").Groups("Group_EZM").Visible = False
            .Ribbon.Tabs("Obermenue_Allgemeines_18599").Groups("Group_MZM").Visible = False
            .Ribbon.Tabs("Obermenue_Allgemeines_18599").Groups("Group_Anbau").Visible = True


            ' This tool is shown by Load_Menue_EZM and hidden here, and Load_Menue_4108 does not
            ' set it.
            .Tools("Menue_Primaerenergiefaktoren_18599").SharedProps.Visible = False

            .Ribbon.Tabs("Obermenue_Bauteile").Visible = True

            .Tools("Menue_Referenzfenster").SharedProps.Enabled = False
            .Tools("Menue_Raum").SharedProps.Enabled = True

            .Tools("Menue_TWD").SharedProps.Enabled = False
            .Tools("Menue_Wintergarten").SharedProps.Enabled = False

            ' Both Anlagentechnik tabs are hidden, yet the 18599 group below is still cleared and
            ' refilled with the same three Large tools as in Load_Menue_EZM.
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Visible = False
            .Ribbon.Tabs("Obermenue_Anlagentechnik_4108").Visible = False

            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.Clear()

            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Beleuchtung_18599")
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Heizung_18599")
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Warmwasser_18599")


            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Beleuchtung_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Heizung_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
            .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Warmwasser_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large


            ' The whole Energieberatung tab is hidden here, and its groups and the KfW XML and
            ' ISFP tools are switched off as well.
            .Ribbon.Tabs("Obermenue_Energieberatung").Visible = False
            .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_Energieberatung_Manuelle_Daten").Visible = False
            .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_KfW").Visible = False
            .Tools("Menue_KfW_XML").SharedProps.Enabled = False
            .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_ISFP").Visible = False
            .Tools("Menue_ISFP").SharedProps.Enabled = False


            .Ribbon.Tabs("Obermenue_Sommerlicher_Waermeschutz").Visible = True

            .Ribbon.Tabs("Obermenue_Datenbank").Visible = True
            ' The Datenbank tab stays visible, but both usage-profile groups are hidden.
            .Ribbon.Tabs("Obermenue_Datenbank").Groups("Group_Nutzungsprofile_NWB").Visible = False
            .Ribbon.Tabs("Obermenue_Datenbank").Groups("Group_Nutzungsprofile_WB").Visible = False
            .Tools("Vergleichsberechnungen").SharedProps.Enabled = False

            ' Hiding the online-calculation, iteration and EnEV_KfW switches with their labels
            ' leaves only Chart1 shown among these form controls.
            Me.SwitchButton_Onlineberechnung.Visible = False
            Me.Label_Onlineberechnung.Visible = False
            Me.SwitchButton_Iteration.Visible = False
            Me.Label_Iteration.Visible = False

            Me.SwitchButton_EnEV_KfW.Visible = False
            Me.Label_Anzeige.Visible = False
        End With

        Chart1.Visible = True

        Load_Sprache()
    End Sub

#End Region

#Region "Sub Load_Menue_4108"
    ''' <summary>
    ''' Sets the tabs common to both branches first, then uses Energiegesetz to choose the print,
    ''' certificate, building-part, Anlagentechnik, Energieberatung and Datenbank setup.
    ''' </summary>
    Sub Load_Menue_4108()
        With UltraToolbarsManager1

            'Willkommen
            .Tools("Menue_Drucken_NWB_18599").SharedProps.Visible = False
            ' Only the NWB 18599 tools are hidden unconditionally, while the WB print and
            ' certificate tools are set inside the Select Case.
            .Tools("Energieausweis_NWB_18599").SharedProps.Visible = False

            .Tools("Menue_CAD_Import").SharedProps.Enabled = True

            ' Only the general tab is swapped here. The Group_EZM, Group_MZM and Group_Anbau
            ' settings from earlier calls stay on the hidden 18599 tab.
            .Ribbon.Tabs("Obermenue_Allgemeines_18599").Visible = False
            .Ribbon.Tabs("Obermenue_Allgemeines_4108").Visible = True

            .Ribbon.Tabs("Obermenue_Bauteile").Visible = True


            .Ribbon.Tabs("Obermenue_Energieberatung").Visible = True

            .Ribbon.Tabs("Obermenue_Sommerlicher_Waermeschutz").Visible = True

            .Ribbon.Tabs("Obermenue_Datenbank").Visible = True

            ' Energiegesetz 7 takes the first branch and 6 the second. A value in neither list,
            ' such as 1 or 4, runs no branch, so the WB print and certificate tools, building-part
            ' tools, Anlagentechnik tabs, Energieberatung and Datenbank groups and switches keep
            ' what the previous call set.
            Select Case Modul_Variablen.VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                ' In this branch the 4108 print, certificate and Anlagentechnik items are shown
                ' and the 18599 ones hidden.
                Case 2, 3, 7, 9, 11, 13
                    .Tools("Menue_Drucken_WB_18599").SharedProps.Visible = False
                    .Tools("Menue_Drucken_WB_4108").SharedProps.Visible = True

                    .Tools("Energieausweis_WB_18599").SharedProps.Visible = False
                    .Tools("Energieausweis_WB_4108").SharedProps.Visible = True

                    ' This is the only place that enables Menue_Wintergarten and Menue_TWD, and
                    ' the only place that disables Menue_Raum.
                    .Tools("Menue_Referenzfenster").SharedProps.Enabled = True
                    .Tools("Menue_Wintergarten").SharedProps.Enabled = True
                    .Tools("Menue_TWD").SharedProps.Enabled = True
                    .Tools("Menue_Raum").SharedProps.Enabled = False

                    ' The 18599 group is not rebuilt in this branch because its tab is hidden. It
                    ' keeps the tools of whichever sub last refilled it.
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Visible = False
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_4108").Visible = True

                    ' Group_Energieberatung_Manuelle_Daten is shown only in this branch, and every
                    ' other path hides it.
                    .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_Energieberatung_Manuelle_Daten").Visible = True
                    .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_KfW").Visible = False
                    .Tools("Menue_KfW_XML").SharedProps.Enabled = False
                    .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_ISFP").Visible = False
                    .Tools("Menue_ISFP").SharedProps.Enabled = False

                    .Ribbon.Tabs("Obermenue_Datenbank").Groups("Group_Nutzungsprofile_NWB").Visible = False
                    .Ribbon.Tabs("Obermenue_Datenbank").Groups("Group_Nutzungsprofile_WB").Visible = False
                    .Tools("Vergleichsberechnungen").SharedProps.Enabled = False

                    ' Only the online-calculation and iteration switches are hidden.
                    ' SwitchButton_EnEV_KfW and Label_Anzeige are not set anywhere in
                    ' Load_Menue_4108 and keep their earlier state.
                    Me.SwitchButton_Onlineberechnung.Visible = False
                    Me.Label_Onlineberechnung.Visible = False
                    Me.SwitchButton_Iteration.Visible = False
                    Me.Label_Iteration.Visible = False

                ' In this branch the 18599 print, certificate and Anlagentechnik items are shown.
                ' Referenzfenster and Raum are enabled, while Wintergarten and TWD are disabled.
                Case 5, 6, 8, 10, 12, 14
                    .Tools("Menue_Drucken_WB_18599").SharedProps.Visible = True
                    .Tools("Menue_Drucken_WB_4108").SharedProps.Visible = False

                    .Tools("Energieausweis_WB_18599").SharedProps.Visible = True
                    .Tools("Energieausweis_WB_4108").SharedProps.Visible = False

                    .Tools("Menue_Referenzfenster").SharedProps.Enabled = True
                    .Tools("Menue_Wintergarten").SharedProps.Enabled = False
                    .Tools("Menue_TWD").SharedProps.Enabled = False
                    .Tools("Menue_Raum").SharedProps.Enabled = True

                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Visible = True
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_4108").Visible = False

                    ' The group is refilled with four tools instead of three.
                    ' Menue_Beleuchtung_18599 is left out, and Menue_Lueftung_18599 and
                    ' Menue_Klima_18599 join Heizung and Warmwasser. The Clear keeps the
                    ' three-tool list of the other subs from staying mixed in.
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.Clear()

                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Heizung_18599")
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Warmwasser_18599")
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Lueftung_18599")
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools.AddTool("Menue_Klima_18599")


                    ' Each of the four fresh instances is sized Large, as in the other subs, since
                    ' the sizes set before Clear belonged to removed instances.
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Heizung_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Warmwasser_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Lueftung_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
                    .Ribbon.Tabs("Obermenue_Anlagentechnik_18599").Groups("Group_Anlagentechnik_18599").Tools("Menue_Klima_18599").InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large

                    .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_Energieberatung_Manuelle_Daten").Visible = False
                    .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_KfW").Visible = False
                    .Tools("Menue_KfW_XML").SharedProps.Enabled = False
                    .Ribbon.Tabs("Obermenue_Energieberatung").Groups("Group_ISFP").Visible = False
                    .Tools("Menue_ISFP").SharedProps.Enabled = False

                    .Ribbon.Tabs("Obermenue_Datenbank").Groups("Group_Nutzungsprofile_NWB").Visible = False
                    ' Group_Nutzungsprofile_WB and Vergleichsberechnungen are turned on only in
                    ' this branch, and every other path hides or disables them.
                    .Ribbon.Tabs("Obermenue_Datenbank").Groups("Group_Nutzungsprofile_WB").Visible = True
                    .Tools("Vergleichsberechnungen").SharedProps.Enabled = True

                    ' These four controls are shown here, but SwitchButton_EnEV_KfW and
                    ' Label_Anzeige are still left as the previous call set them.
                    Me.SwitchButton_Onlineberechnung.Visible = True
                    Me.Label_Onlineberechnung.Visible = True
                    Me.SwitchButton_Iteration.Visible = True
                    Me.Label_Iteration.Visible = True
            End Select

        End With

        ' Chart1 is shown after the Select Case, so it appears for every Energiegesetz value,
        ' including those matching no branch.
        Me.Chart1.Visible = True

        ' As in the other two subs, Load_Sprache runs after all ribbon and control changes of this
        ' sub.
        Load_Sprache()

    End Sub
#End Region

End Class
