<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Versionsinfo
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
    Friend WithEvents TextBox_Version As System.Windows.Forms.TextBox

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox_Version = New System.Windows.Forms.TextBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.WebBrowser_GEG_PRO = New System.Windows.Forms.WebBrowser()
        Me.WebBrowser_Leuchter = New System.Windows.Forms.WebBrowser()
        Me.Text_Ihre_Versionnummer = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox_Version
        '
        Me.TextBox_Version.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Version.BackColor = System.Drawing.Color.White
        Me.TextBox_Version.ForeColor = System.Drawing.Color.Gray
        Me.TextBox_Version.Location = New System.Drawing.Point(15, 47)
        Me.TextBox_Version.Margin = New System.Windows.Forms.Padding(6, 3, 3, 3)
        Me.TextBox_Version.Multiline = True
        Me.TextBox_Version.Name = "TextBox_Version"
        Me.TextBox_Version.ReadOnly = True
        Me.TextBox_Version.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Version.Size = New System.Drawing.Size(510, 328)
        Me.TextBox_Version.TabIndex = 0
        Me.TextBox_Version.TabStop = False
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(415, 777)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'WebBrowser_GEG_PRO
        '
        Me.WebBrowser_GEG_PRO.Location = New System.Drawing.Point(15, 381)
        Me.WebBrowser_GEG_PRO.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser_GEG_PRO.Name = "WebBrowser_GEG_PRO"
        Me.WebBrowser_GEG_PRO.ScrollBarsEnabled = False
        Me.WebBrowser_GEG_PRO.Size = New System.Drawing.Size(510, 390)
        Me.WebBrowser_GEG_PRO.TabIndex = 19
        Me.WebBrowser_GEG_PRO.Url = New System.Uri("https://www.hersteller.example/common/special/software-aktuell.html?nglayout=plain", System.UriKind.Absolute)
        '
        'WebBrowser_Leuchter
        '
        Me.WebBrowser_Leuchter.Location = New System.Drawing.Point(15, 381)
        Me.WebBrowser_Leuchter.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser_Leuchter.Name = "WebBrowser_Leuchter"
        Me.WebBrowser_Leuchter.ScrollBarsEnabled = False
        Me.WebBrowser_Leuchter.Size = New System.Drawing.Size(510, 390)
        Me.WebBrowser_Leuchter.TabIndex = 20
        Me.WebBrowser_Leuchter.Url = New System.Uri("https://www.hersteller.example/common/special/aktuelle-version-leuchter.html?nglayout=p" & _
                "lain", System.UriKind.Absolute)
        Me.WebBrowser_Leuchter.Visible = False
        '
        'Text_Ihre_Versionnummer
        '
        Me.Text_Ihre_Versionnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Ihre_Versionnummer.Location = New System.Drawing.Point(15, 12)
        Me.Text_Ihre_Versionnummer.Name = "Text_Ihre_Versionnummer"
        Me.Text_Ihre_Versionnummer.Size = New System.Drawing.Size(510, 29)
        Me.Text_Ihre_Versionnummer.TabIndex = 21
        '
        'Form_Allgemeines_Versionsinfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(537, 817)
        Me.Controls.Add(Me.Text_Ihre_Versionnummer)
        Me.Controls.Add(Me.WebBrowser_GEG_PRO)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.TextBox_Version)
        Me.Controls.Add(Me.WebBrowser_Leuchter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Allgemeines_Versionsinfo"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Versionsinfo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents WebBrowser_GEG_PRO As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser_Leuchter As System.Windows.Forms.WebBrowser
    Friend WithEvents Text_Ihre_Versionnummer As System.Windows.Forms.TextBox

End Class
