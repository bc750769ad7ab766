<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormWaitWritingScanner
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LabelWaitWritingScanner = New System.Windows.Forms.Label()
        Me.ProgressBarWriteScanner = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'LabelWaitWritingScanner
        '
        Me.LabelWaitWritingScanner.AutoSize = True
        Me.LabelWaitWritingScanner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWaitWritingScanner.Location = New System.Drawing.Point(13, 13)
        Me.LabelWaitWritingScanner.Name = "LabelWaitWritingScanner"
        Me.LabelWaitWritingScanner.Size = New System.Drawing.Size(256, 13)
        Me.LabelWaitWritingScanner.TabIndex = 0
        Me.LabelWaitWritingScanner.Text = "Please Wait While Scanner is Being Written"
        '
        'ProgressBarWriteScanner
        '
        Me.ProgressBarWriteScanner.Location = New System.Drawing.Point(16, 38)
        Me.ProgressBarWriteScanner.Maximum = 500
        Me.ProgressBarWriteScanner.Name = "ProgressBarWriteScanner"
        Me.ProgressBarWriteScanner.Size = New System.Drawing.Size(253, 10)
        Me.ProgressBarWriteScanner.Step = 1
        Me.ProgressBarWriteScanner.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarWriteScanner.TabIndex = 1
        '
        'FormWaitWritingScanner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 58)
        Me.Controls.Add(Me.ProgressBarWriteScanner)
        Me.Controls.Add(Me.LabelWaitWritingScanner)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(300, 100)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 100)
        Me.Name = "FormWaitWritingScanner"
        Me.Text = "Scanner Write In Progress"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelWaitWritingScanner As Label
    Friend WithEvents ProgressBarWriteScanner As ProgressBar
End Class
