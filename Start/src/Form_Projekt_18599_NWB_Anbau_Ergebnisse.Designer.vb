<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Projekt_18599_NWB_Anbau_Ergebnisse
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Berechnungsergebnisse = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_Ergebnisse = New System.Windows.Forms.ListView()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Berechnungsergebnisse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Berechnungsergebnisse.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Berechnungsergebnisse)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(638, 457)
        '
        'Group_Berechnungsergebnisse
        '
        Me.Group_Berechnungsergebnisse.Controls.Add(Me.ListView_Ergebnisse)
        Me.Group_Berechnungsergebnisse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Berechnungsergebnisse.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Berechnungsergebnisse.Location = New System.Drawing.Point(0, 0)
        Me.Group_Berechnungsergebnisse.Margin = New System.Windows.Forms.Padding(10)
        Me.Group_Berechnungsergebnisse.Name = "Group_Berechnungsergebnisse"
        Me.Group_Berechnungsergebnisse.Size = New System.Drawing.Size(638, 457)
        Me.Group_Berechnungsergebnisse.TabIndex = 1
        Me.Group_Berechnungsergebnisse.Text = "Berechnungsergebnisse"
        Me.Group_Berechnungsergebnisse.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ListView_Ergebnisse
        '
        Me.ListView_Ergebnisse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Ergebnisse.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Ergebnisse.ForeColor = System.Drawing.Color.Black
        Me.ListView_Ergebnisse.FullRowSelect = True
        Me.ListView_Ergebnisse.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_Ergebnisse.HideSelection = False
        Me.ListView_Ergebnisse.Location = New System.Drawing.Point(3, 21)
        Me.ListView_Ergebnisse.MultiSelect = False
        Me.ListView_Ergebnisse.Name = "ListView_Ergebnisse"
        Me.ListView_Ergebnisse.Size = New System.Drawing.Size(632, 433)
        Me.ListView_Ergebnisse.TabIndex = 56
        Me.ListView_Ergebnisse.UseCompatibleStateImageBehavior = False
        Me.ListView_Ergebnisse.View = System.Windows.Forms.View.Details
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(562, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 11
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl.Size = New System.Drawing.Size(660, 500)
        Me.UltraTabControl.TabIndex = 12
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Berechnungsergebnisse"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(638, 457)
        '
        'Form_Projekt_18599_NWB_Anbau_Ergebnisse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(684, 561)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Name = "Form_Projekt_18599_NWB_Anbau_Ergebnisse"
        Me.Text = "Form_Projekt_18599_NWB_Anbau_Ergebnisse"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Berechnungsergebnisse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Berechnungsergebnisse.ResumeLayout(False)
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Berechnungsergebnisse As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_Ergebnisse As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
