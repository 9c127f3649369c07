Partial Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Zentrale_2))
        Dim DockAreaPane17 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedRight, New System.Guid("7be9f104-2244-4641-9a04-818372d0b882"))
        Dim DockableControlPane12 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("585d8c34-338d-4bd3-bbe6-42e86b0d87a5"), New System.Guid("871be4c9-e0a4-4a21-80c0-6716f677dc46"), 0, New System.Guid("7be9f104-2244-4641-9a04-818372d0b882"), 0)
        Dim DockableControlPane13 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("cd76904e-e2f0-4377-b1a9-09f792c7dea5"), New System.Guid("871be4c9-e0a4-4a21-80c0-6716f677dc46"), 1, New System.Guid("7be9f104-2244-4641-9a04-818372d0b882"), 1)
        Dim DockAreaPane18 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedBottom, New System.Guid("a66765d0-c378-4f4d-b532-c1ecc240fcc5"))
        Dim DockableControlPane14 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("23adc7f3-45d1-4f18-990a-cf368b8e0d7e"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("a66765d0-c378-4f4d-b532-c1ecc240fcc5"), -1)
        Dim DockAreaPane19 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("871be4c9-e0a4-4a21-80c0-6716f677dc46"))
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim StatusStripStatus As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Me.UltraToolbarsManager1.Visible = False
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 8
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1049, 154)
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Right.Name = "_Form_Zentrale_2_Toolbars_Dock_Area_Right"
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(8, 601)
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Top.Name = "_Form_Zentrale_2_Toolbars_Dock_Area_Top"
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1057, 154)
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 8
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 755)
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom.Name = "_Form_Zentrale_2_Toolbars_Dock_Area_Bottom"
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1057, 8)
        Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        Me.UltraDockManager1.BorderStyleSplitterBars = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraDockManager1.CompressUnpinnedTabs = False
        DockAreaPane17.ChildPaneStyle = Infragistics.Win.UltraWinDock.ChildPaneStyle.TabGroup
        DockAreaPane17.DockedBefore = New System.Guid("a66765d0-c378-4f4d-b532-c1ecc240fcc5")
        DockAreaPane17.FloatingLocation = New System.Drawing.Point(883, 175)
        DockableControlPane12.Control = Me.Panel_Chart
        DockableControlPane12.OriginalControlBounds = New System.Drawing.Rectangle(594, 237, 215, 238)
        DockableControlPane12.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane12.Size = New System.Drawing.Size(100, 100)
        DockableControlPane12.Text = "Ergebnisse"
        DockableControlPane12.TextTab = "Ergebnisse"
        DockableControlPane13.Control = Me.Panel_Reserve
        DockableControlPane13.OriginalControlBounds = New System.Drawing.Rectangle(608, 190, 215, 238)
        DockableControlPane13.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane13.Size = New System.Drawing.Size(100, 100)
        DockableControlPane13.Text = "Plausibilitaetspruefung"
        DockableControlPane13.TextTab = "Plausibilitaetspruefung"
        DockAreaPane17.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane12, DockableControlPane13})
        DockAreaPane17.SelectedTabIndex = 1
        DockAreaPane17.Size = New System.Drawing.Size(232, 578)
        DockAreaPane18.DockedBefore = New System.Guid("871be4c9-e0a4-4a21-80c0-6716f677dc46")
        DockableControlPane14.Control = Me.Panel_Plausibilitaetspruefung
        DockableControlPane14.OriginalControlBounds = New System.Drawing.Rectangle(26, 368, 245, 68)
        DockableControlPane14.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane14.Size = New System.Drawing.Size(100, 100)
        DockableControlPane14.Text = "Plausibilitätsprüfung"
        DockAreaPane18.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane14})
        DockAreaPane18.Size = New System.Drawing.Size(804, 77)
        DockAreaPane19.ChildPaneStyle = Infragistics.Win.UltraWinDock.ChildPaneStyle.TabGroup
        DockAreaPane19.FloatingLocation = New System.Drawing.Point(883, 175)
        DockAreaPane19.Size = New System.Drawing.Size(232, 651)
        Me.UltraDockManager1.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane17, DockAreaPane18, DockAreaPane19})
        Me.UltraDockManager1.HostControl = Me
        Me.UltraDockManager1.ShowCloseButton = False
        Me.UltraDockManager1.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraDockManager1.Visible = False
        Me.UltraDockManager1.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.Office2003
        Me._Form_Zentrale_2UnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._Form_Zentrale_2UnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form_Zentrale_2UnpinnedTabAreaLeft.Location = New System.Drawing.Point(8, 154)
        Me._Form_Zentrale_2UnpinnedTabAreaLeft.Name = "_Form_Zentrale_2UnpinnedTabAreaLeft"
        Me._Form_Zentrale_2UnpinnedTabAreaLeft.Owner = Me.UltraDockManager1
        Me._Form_Zentrale_2UnpinnedTabAreaLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Form_Zentrale_2UnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 578)
        Me._Form_Zentrale_2UnpinnedTabAreaLeft.TabIndex = 86
        Me._Form_Zentrale_2UnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._Form_Zentrale_2UnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form_Zentrale_2UnpinnedTabAreaRight.Location = New System.Drawing.Point(1049, 154)
        Me._Form_Zentrale_2UnpinnedTabAreaRight.Name = "_Form_Zentrale_2UnpinnedTabAreaRight"
        Me._Form_Zentrale_2UnpinnedTabAreaRight.Owner = Me.UltraDockManager1
        Me._Form_Zentrale_2UnpinnedTabAreaRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Form_Zentrale_2UnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 578)
        Me._Form_Zentrale_2UnpinnedTabAreaRight.TabIndex = 87
        Me._Form_Zentrale_2UnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._Form_Zentrale_2UnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form_Zentrale_2UnpinnedTabAreaTop.Location = New System.Drawing.Point(8, 154)
        Me._Form_Zentrale_2UnpinnedTabAreaTop.Name = "_Form_Zentrale_2UnpinnedTabAreaTop"
        Me._Form_Zentrale_2UnpinnedTabAreaTop.Owner = Me.UltraDockManager1
        Me._Form_Zentrale_2UnpinnedTabAreaTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Form_Zentrale_2UnpinnedTabAreaTop.Size = New System.Drawing.Size(1041, 0)
        Me._Form_Zentrale_2UnpinnedTabAreaTop.TabIndex = 88
        Me._Form_Zentrale_2UnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._Form_Zentrale_2UnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form_Zentrale_2UnpinnedTabAreaBottom.Location = New System.Drawing.Point(8, 732)
        Me._Form_Zentrale_2UnpinnedTabAreaBottom.Name = "_Form_Zentrale_2UnpinnedTabAreaBottom"
        Me._Form_Zentrale_2UnpinnedTabAreaBottom.Owner = Me.UltraDockManager1
        Me._Form_Zentrale_2UnpinnedTabAreaBottom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Form_Zentrale_2UnpinnedTabAreaBottom.Size = New System.Drawing.Size(1041, 0)
        Me._Form_Zentrale_2UnpinnedTabAreaBottom.TabIndex = 89
        Me._Form_Zentrale_2AutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form_Zentrale_2AutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._Form_Zentrale_2AutoHideControl.Name = "_Form_Zentrale_2AutoHideControl"
        Me._Form_Zentrale_2AutoHideControl.Owner = Me.UltraDockManager1
        Me._Form_Zentrale_2AutoHideControl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Form_Zentrale_2AutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._Form_Zentrale_2AutoHideControl.TabIndex = 90
        Me.DockableWindow2.Controls.Add(Me.Panel_Chart)
        Me.DockableWindow2.Location = New System.Drawing.Point(-10000, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.UltraDockManager1
        Me.DockableWindow2.Size = New System.Drawing.Size(232, 554)
        Me.DockableWindow2.TabIndex = 150
        Me.DockableWindow1.Controls.Add(Me.Panel_Reserve)
        Me.DockableWindow1.Location = New System.Drawing.Point(5, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.UltraDockManager1
        Me.DockableWindow1.Size = New System.Drawing.Size(232, 554)
        Me.DockableWindow1.TabIndex = 151
        Me.DockableWindow3.Controls.Add(Me.Panel_Plausibilitaetspruefung)
        Me.DockableWindow3.Location = New System.Drawing.Point(0, 5)
        Me.DockableWindow3.Name = "DockableWindow3"
        Me.DockableWindow3.Owner = Me.UltraDockManager1
        Me.DockableWindow3.Size = New System.Drawing.Size(804, 77)
        Me.DockableWindow3.TabIndex = 152
        Me.UltraStatusBar.Location = New System.Drawing.Point(8, 732)
        Me.UltraStatusBar.Name = "UltraStatusBar"
        UltraStatusPanel1.Key = "StatusLabelHerstellername"
        UltraStatusPanel1.Text = "Beispiel Software GmbH"
        UltraStatusPanel1.Width = 230
        StatusStripStatus.Key = "StripStatusLizenz"
        StatusStripStatus.Text = "Lizenz:"
        StatusStripStatus.Width = 80
        UltraStatusPanel3.Key = "StatusLabelLizenz"
        UltraStatusPanel3.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        UltraStatusPanel3.Text = "--"
        UltraStatusPanel3.Width = 450
        Me.UltraStatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, StatusStripStatus, UltraStatusPanel3})
        Me.UltraStatusBar.Size = New System.Drawing.Size(1041, 23)
        Me.UltraStatusBar.TabIndex = 104
        Me.UltraStatusBar.Text = "UltraStatusBar1"
        Me.UltraStatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea2.Dock = System.Windows.Forms.DockStyle.Right
        Me.WindowDockingArea2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea2.Location = New System.Drawing.Point(812, 154)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Owner = Me.UltraDockManager1
        Me.WindowDockingArea2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WindowDockingArea2.Size = New System.Drawing.Size(237, 578)
        Me.WindowDockingArea2.TabIndex = 111
        Me.Timer2.Interval = 3000
        Me.PanelPBSDemoversion.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelPBSDemoversion.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelPBSDemoversion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelPBSDemoversion.Controls.Add(Me.Button_Demoversion)
        Me.PanelPBSDemoversion.Controls.Add(Me.listBox1)
        Me.PanelPBSDemoversion.Controls.Add(Me.Button_PBS_Lizenz_einlesen)
        Me.PanelPBSDemoversion.Controls.Add(Me.Button_PBS_pruefen)
        Me.PanelPBSDemoversion.Location = New System.Drawing.Point(365, 265)
        Me.PanelPBSDemoversion.Name = "PanelPBSDemoversion"
        Me.PanelPBSDemoversion.Size = New System.Drawing.Size(326, 232)
        Me.PanelPBSDemoversion.TabIndex = 144
        Me.PanelPBSDemoversion.Visible = False
        Me.Button_Demoversion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Demoversion.Location = New System.Drawing.Point(166, 182)
        Me.Button_Demoversion.Name = "Button_Demoversion"
        Me.Button_Demoversion.Size = New System.Drawing.Size(147, 38)
        Me.Button_Demoversion.TabIndex = 5
        Me.Button_Demoversion.Text = "Demoversion starten..."
        Me.Button_Demoversion.UseVisualStyleBackColor = True
        Me.listBox1.FormattingEnabled = True
        Me.listBox1.Location = New System.Drawing.Point(13, 12)
        Me.listBox1.Name = "listBox1"
        Me.listBox1.Size = New System.Drawing.Size(298, 160)
        Me.listBox1.TabIndex = 4
        Me.Button_PBS_Lizenz_einlesen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_PBS_Lizenz_einlesen.Location = New System.Drawing.Point(13, 182)
        Me.Button_PBS_Lizenz_einlesen.Name = "Button_PBS_Lizenz_einlesen"
        Me.Button_PBS_Lizenz_einlesen.Size = New System.Drawing.Size(147, 38)
        Me.Button_PBS_Lizenz_einlesen.TabIndex = 3
        Me.Button_PBS_Lizenz_einlesen.Text = "Lizenzdatei einlesen..."
        Me.Button_PBS_Lizenz_einlesen.UseVisualStyleBackColor = True
        Me.Button_PBS_pruefen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_PBS_pruefen.Location = New System.Drawing.Point(155, 24)
        Me.Button_PBS_pruefen.Name = "Button_PBS_pruefen"
        Me.Button_PBS_pruefen.Size = New System.Drawing.Size(144, 38)
        Me.Button_PBS_pruefen.TabIndex = 2
        Me.Button_PBS_pruefen.Text = "Prüfen"
        Me.Button_PBS_pruefen.UseVisualStyleBackColor = True
        Me.RichTextBoxDongleStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxDongleStatus.Location = New System.Drawing.Point(27, 172)
        Me.RichTextBoxDongleStatus.Name = "RichTextBoxDongleStatus"
        Me.RichTextBoxDongleStatus.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBoxDongleStatus.Size = New System.Drawing.Size(299, 162)
        Me.RichTextBoxDongleStatus.TabIndex = 21
        Me.RichTextBoxDongleStatus.Text = ""
        Me.RichTextBoxDongleStatus.Visible = False
        Me.WindowDockingArea4.Controls.Add(Me.DockableWindow3)
        Me.WindowDockingArea4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.WindowDockingArea4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea4.Location = New System.Drawing.Point(8, 650)
        Me.WindowDockingArea4.Name = "WindowDockingArea4"
        Me.WindowDockingArea4.Owner = Me.UltraDockManager1
        Me.WindowDockingArea4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WindowDockingArea4.Size = New System.Drawing.Size(804, 82)
        Me.WindowDockingArea4.TabIndex = 0
        Me.WindowDockingArea3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea3.Location = New System.Drawing.Point(812, 154)
        Me.WindowDockingArea3.Name = "WindowDockingArea3"
        Me.WindowDockingArea3.Owner = Me.UltraDockManager1
        Me.WindowDockingArea3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WindowDockingArea3.Size = New System.Drawing.Size(232, 651)
        Me.WindowDockingArea3.TabIndex = 150
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1057, 763)
        Me.Controls.Add(Me._Form_Zentrale_2AutoHideControl)
        Me.Controls.Add(Me.RichTextBoxDongleStatus)
        Me.Controls.Add(Me.PanelDemoversion)
        Me.Controls.Add(Me.PanelPBSDemoversion)
        Me.Controls.Add(Me.WindowDockingArea4)
        Me.Controls.Add(Me.WindowDockingArea2)
        Me.Controls.Add(Me._Form_Zentrale_2UnpinnedTabAreaBottom)
        Me.Controls.Add(Me._Form_Zentrale_2UnpinnedTabAreaTop)
        Me.Controls.Add(Me._Form_Zentrale_2UnpinnedTabAreaRight)
        Me.Controls.Add(Me._Form_Zentrale_2UnpinnedTabAreaLeft)
        Me.Controls.Add(Me.UltraStatusBar)
        Me.Controls.Add(Me._Form_Zentrale_2_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Form_Zentrale_2_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Form_Zentrale_2_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._Form_Zentrale_2_Toolbars_Dock_Area_Top)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "Form_Zentrale_2"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel_Chart.ClientArea.ResumeLayout(False)
        Me.Panel_Chart.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Reserve.ClientArea.ResumeLayout(False)
        Me.Panel_Reserve.ClientArea.PerformLayout()
        Me.Panel_Reserve.ResumeLayout(False)
        Me.Panel_Plausibilitaetspruefung.ClientArea.ResumeLayout(False)
        Me.Panel_Plausibilitaetspruefung.ResumeLayout(False)
        CType(Me.UltraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDemoversion.ResumeLayout(False)
        Me.PanelDemoversion.PerformLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockableWindow2.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.DockableWindow3.ResumeLayout(False)
        CType(Me.UltraStatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea2.ResumeLayout(False)
        Me.PanelPBSDemoversion.ResumeLayout(False)
        Me.WindowDockingArea4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
