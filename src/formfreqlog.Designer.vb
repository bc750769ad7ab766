<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFreqLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormFreqLog))
        Me.TextBoxFreqLog = New System.Windows.Forms.TextBox()
        Me.ButtonBottom = New System.Windows.Forms.Button()
        Me.ButtonRefresh = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboBoxAutoRefresh = New System.Windows.Forms.ComboBox()
        Me.LabelAutoRefresh = New System.Windows.Forms.Label()
        Me.TimerAutoRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonTop = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBoxFreqLog
        '
        Me.TextBoxFreqLog.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFreqLog.Location = New System.Drawing.Point(13, 13)
        Me.TextBoxFreqLog.Multiline = True
        Me.TextBoxFreqLog.Name = "TextBoxFreqLog"
        Me.TextBoxFreqLog.ReadOnly = True
        Me.TextBoxFreqLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxFreqLog.Size = New System.Drawing.Size(636, 434)
        Me.TextBoxFreqLog.TabIndex = 0
        '
        'ButtonBottom
        '
        Me.ButtonBottom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonBottom.Location = New System.Drawing.Point(98, 454)
        Me.ButtonBottom.Name = "ButtonBottom"
        Me.ButtonBottom.Size = New System.Drawing.Size(80, 20)
        Me.ButtonBottom.TabIndex = 10
        Me.ButtonBottom.Text = "Goto Bottom"
        Me.ToolTip1.SetToolTip(Me.ButtonBottom, "Goto Bottom of Log File")
        Me.ButtonBottom.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonRefresh.Location = New System.Drawing.Point(574, 453)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRefresh.TabIndex = 11
        Me.ButtonRefresh.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.ButtonRefresh, "Refresh/Reload Log File")
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'ComboBoxAutoRefresh
        '
        Me.ComboBoxAutoRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxAutoRefresh.FormattingEnabled = True
        Me.ComboBoxAutoRefresh.Items.AddRange(New Object() {"0", "5", "10", "30", "60", "120", "180", "240", "300"})
        Me.ComboBoxAutoRefresh.Location = New System.Drawing.Point(481, 455)
        Me.ComboBoxAutoRefresh.Name = "ComboBoxAutoRefresh"
        Me.ComboBoxAutoRefresh.Size = New System.Drawing.Size(47, 21)
        Me.ComboBoxAutoRefresh.TabIndex = 12
        Me.ComboBoxAutoRefresh.Text = "0"
        Me.ToolTip1.SetToolTip(Me.ComboBoxAutoRefresh, "Auto Refresh Period in seconds")
        '
        'LabelAutoRefresh
        '
        Me.LabelAutoRefresh.AutoSize = True
        Me.LabelAutoRefresh.Location = New System.Drawing.Point(392, 458)
        Me.LabelAutoRefresh.Name = "LabelAutoRefresh"
        Me.LabelAutoRefresh.Size = New System.Drawing.Size(83, 13)
        Me.LabelAutoRefresh.TabIndex = 13
        Me.LabelAutoRefresh.Text = "Auto Refresh (s)"
        Me.ToolTip1.SetToolTip(Me.LabelAutoRefresh, "Auto Refresh Period in seconds")
        '
        'TimerAutoRefresh
        '
        Me.TimerAutoRefresh.Interval = 60000
        '
        'ButtonTop
        '
        Me.ButtonTop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonTop.Location = New System.Drawing.Point(12, 454)
        Me.ButtonTop.Name = "ButtonTop"
        Me.ButtonTop.Size = New System.Drawing.Size(80, 20)
        Me.ButtonTop.TabIndex = 9
        Me.ButtonTop.Text = "Goto Top"
        Me.ToolTip1.SetToolTip(Me.ButtonTop, "Go To Top Of Log File")
        Me.ButtonTop.UseVisualStyleBackColor = True
        '
        'FormFreqLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 481)
        Me.Controls.Add(Me.LabelAutoRefresh)
        Me.Controls.Add(Me.ComboBoxAutoRefresh)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.ButtonBottom)
        Me.Controls.Add(Me.ButtonTop)
        Me.Controls.Add(Me.TextBoxFreqLog)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(680, 520)
        Me.MinimumSize = New System.Drawing.Size(680, 520)
        Me.Name = "FormFreqLog"
        Me.Text = "Frequency Log"
        Me.ToolTip1.SetToolTip(Me, "Frequency Log File")
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxFreqLog As System.Windows.Forms.TextBox
    Friend WithEvents ButtonBottom As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ComboBoxAutoRefresh As System.Windows.Forms.ComboBox
    Friend WithEvents TimerAutoRefresh As System.Windows.Forms.Timer
    Friend WithEvents LabelAutoRefresh As Label
    Friend WithEvents ButtonTop As Button
End Class
