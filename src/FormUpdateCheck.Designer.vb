<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpdateCheck
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TextBoxInfo = New System.Windows.Forms.TextBox()
        Me.TextBoxCurrentVersion = New System.Windows.Forms.TextBox()
        Me.TextBoxThisVersion = New System.Windows.Forms.TextBox()
        Me.LabelCurrentVersion = New System.Windows.Forms.Label()
        Me.LabelThisVersion = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonDownload = New System.Windows.Forms.Button()
        Me.ButtonInfo = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowNavigation = False
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 12)
        Me.WebBrowser1.MaximumSize = New System.Drawing.Size(365, 150)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(365, 150)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(365, 150)
        Me.WebBrowser1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.WebBrowser1, "Current Version Details")
        Me.WebBrowser1.WebBrowserShortcutsEnabled = False
        '
        'TextBoxInfo
        '
        Me.TextBoxInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxInfo.Location = New System.Drawing.Point(12, 230)
        Me.TextBoxInfo.MaximumSize = New System.Drawing.Size(365, 20)
        Me.TextBoxInfo.MinimumSize = New System.Drawing.Size(365, 20)
        Me.TextBoxInfo.Name = "TextBoxInfo"
        Me.TextBoxInfo.ReadOnly = True
        Me.TextBoxInfo.Size = New System.Drawing.Size(365, 20)
        Me.TextBoxInfo.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextBoxInfo, "Information / Recommendation")
        '
        'TextBoxCurrentVersion
        '
        Me.TextBoxCurrentVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxCurrentVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCurrentVersion.Location = New System.Drawing.Point(113, 172)
        Me.TextBoxCurrentVersion.Name = "TextBoxCurrentVersion"
        Me.TextBoxCurrentVersion.ReadOnly = True
        Me.TextBoxCurrentVersion.Size = New System.Drawing.Size(100, 22)
        Me.TextBoxCurrentVersion.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TextBoxCurrentVersion, "Current Version Number")
        '
        'TextBoxThisVersion
        '
        Me.TextBoxThisVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxThisVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxThisVersion.Location = New System.Drawing.Point(113, 198)
        Me.TextBoxThisVersion.MaximumSize = New System.Drawing.Size(100, 22)
        Me.TextBoxThisVersion.MinimumSize = New System.Drawing.Size(100, 22)
        Me.TextBoxThisVersion.Name = "TextBoxThisVersion"
        Me.TextBoxThisVersion.ReadOnly = True
        Me.TextBoxThisVersion.Size = New System.Drawing.Size(100, 22)
        Me.TextBoxThisVersion.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TextBoxThisVersion, "Your Version Number")
        '
        'LabelCurrentVersion
        '
        Me.LabelCurrentVersion.AutoSize = True
        Me.LabelCurrentVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCurrentVersion.Location = New System.Drawing.Point(8, 178)
        Me.LabelCurrentVersion.Name = "LabelCurrentVersion"
        Me.LabelCurrentVersion.Size = New System.Drawing.Size(102, 16)
        Me.LabelCurrentVersion.TabIndex = 4
        Me.LabelCurrentVersion.Text = "Current Version:"
        '
        'LabelThisVersion
        '
        Me.LabelThisVersion.AutoSize = True
        Me.LabelThisVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThisVersion.Location = New System.Drawing.Point(8, 204)
        Me.LabelThisVersion.Name = "LabelThisVersion"
        Me.LabelThisVersion.Size = New System.Drawing.Size(88, 16)
        Me.LabelThisVersion.TabIndex = 5
        Me.LabelThisVersion.Text = "Your Version:"
        '
        'ButtonDownload
        '
        Me.ButtonDownload.Location = New System.Drawing.Point(253, 201)
        Me.ButtonDownload.Name = "ButtonDownload"
        Me.ButtonDownload.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDownload.TabIndex = 6
        Me.ButtonDownload.Text = "Download"
        Me.ButtonDownload.UseVisualStyleBackColor = True
        '
        'ButtonInfo
        '
        Me.ButtonInfo.Location = New System.Drawing.Point(253, 172)
        Me.ButtonInfo.Name = "ButtonInfo"
        Me.ButtonInfo.Size = New System.Drawing.Size(75, 23)
        Me.ButtonInfo.TabIndex = 7
        Me.ButtonInfo.Text = "Information"
        Me.ButtonInfo.UseVisualStyleBackColor = True
        '
        'FormUpdateCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 257)
        Me.Controls.Add(Me.ButtonInfo)
        Me.Controls.Add(Me.ButtonDownload)
        Me.Controls.Add(Me.LabelThisVersion)
        Me.Controls.Add(Me.LabelCurrentVersion)
        Me.Controls.Add(Me.TextBoxThisVersion)
        Me.Controls.Add(Me.TextBoxCurrentVersion)
        Me.Controls.Add(Me.TextBoxInfo)
        Me.Controls.Add(Me.WebBrowser1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(400, 300)
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "FormUpdateCheck"
        Me.Text = "Program Update Check"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents TextBoxInfo As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCurrentVersion As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxThisVersion As System.Windows.Forms.TextBox
    Friend WithEvents LabelCurrentVersion As System.Windows.Forms.Label
    Friend WithEvents LabelThisVersion As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonDownload As System.Windows.Forms.Button
    Friend WithEvents ButtonInfo As System.Windows.Forms.Button
End Class
