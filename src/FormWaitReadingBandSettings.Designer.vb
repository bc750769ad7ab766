<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormWaitReadingBandSettings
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
        Me.LabelWait = New System.Windows.Forms.Label()
        Me.ProgressBarReadBandSettings = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'LabelWait
        '
        Me.LabelWait.AutoSize = True
        Me.LabelWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWait.Location = New System.Drawing.Point(12, 9)
        Me.LabelWait.Name = "LabelWait"
        Me.LabelWait.Size = New System.Drawing.Size(250, 13)
        Me.LabelWait.TabIndex = 1
        Me.LabelWait.Text = "Please Wait While Band Settings are Read"
        '
        'ProgressBarReadBandSettings
        '
        Me.ProgressBarReadBandSettings.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.ProgressBarReadBandSettings.Location = New System.Drawing.Point(15, 36)
        Me.ProgressBarReadBandSettings.Maximum = 50
        Me.ProgressBarReadBandSettings.MaximumSize = New System.Drawing.Size(320, 12)
        Me.ProgressBarReadBandSettings.MinimumSize = New System.Drawing.Size(320, 12)
        Me.ProgressBarReadBandSettings.Name = "ProgressBarReadBandSettings"
        Me.ProgressBarReadBandSettings.Size = New System.Drawing.Size(320, 12)
        Me.ProgressBarReadBandSettings.Step = 1
        Me.ProgressBarReadBandSettings.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarReadBandSettings.TabIndex = 2
        '
        'FormWaitReadingBandSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 71)
        Me.Controls.Add(Me.ProgressBarReadBandSettings)
        Me.Controls.Add(Me.LabelWait)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormWaitReadingBandSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Band Settings Read In Progress"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelWait As System.Windows.Forms.Label
    Friend WithEvents ProgressBarReadBandSettings As System.Windows.Forms.ProgressBar
End Class
