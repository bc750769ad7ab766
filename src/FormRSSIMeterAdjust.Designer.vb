<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRSSIMeterAdjust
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
        Me.TrackBarRSSI = New System.Windows.Forms.TrackBar()
        Me.LabelMin = New System.Windows.Forms.Label()
        Me.LabelMax = New System.Windows.Forms.Label()
        Me.LabelNorm = New System.Windows.Forms.Label()
        Me.LabelBar = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.TrackBarRSSI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TrackBarRSSI
        '
        Me.TrackBarRSSI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBarRSSI.LargeChange = 100
        Me.TrackBarRSSI.Location = New System.Drawing.Point(12, 33)
        Me.TrackBarRSSI.Maximum = 400
        Me.TrackBarRSSI.Minimum = 100
        Me.TrackBarRSSI.Name = "TrackBarRSSI"
        Me.TrackBarRSSI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TrackBarRSSI.RightToLeftLayout = True
        Me.TrackBarRSSI.Size = New System.Drawing.Size(260, 45)
        Me.TrackBarRSSI.SmallChange = 25
        Me.TrackBarRSSI.TabIndex = 0
        Me.TrackBarRSSI.TickFrequency = 25
        Me.ToolTip1.SetToolTip(Me.TrackBarRSSI, "Adjust Sensitivity")
        Me.TrackBarRSSI.Value = 200
        '
        'LabelMin
        '
        Me.LabelMin.AutoSize = True
        Me.LabelMin.Location = New System.Drawing.Point(12, 13)
        Me.LabelMin.Name = "LabelMin"
        Me.LabelMin.Size = New System.Drawing.Size(27, 13)
        Me.LabelMin.TabIndex = 1
        Me.LabelMin.Text = "MIN"
        Me.ToolTip1.SetToolTip(Me.LabelMin, "Mimium Sensitivity")
        '
        'LabelMax
        '
        Me.LabelMax.AutoSize = True
        Me.LabelMax.Location = New System.Drawing.Point(242, 13)
        Me.LabelMax.Name = "LabelMax"
        Me.LabelMax.Size = New System.Drawing.Size(30, 13)
        Me.LabelMax.TabIndex = 2
        Me.LabelMax.Text = "MAX"
        Me.ToolTip1.SetToolTip(Me.LabelMax, "Maximum Sensitivity")
        '
        'LabelNorm
        '
        Me.LabelNorm.AutoSize = True
        Me.LabelNorm.Location = New System.Drawing.Point(162, 65)
        Me.LabelNorm.Name = "LabelNorm"
        Me.LabelNorm.Size = New System.Drawing.Size(40, 13)
        Me.LabelNorm.TabIndex = 3
        Me.LabelNorm.Text = "NORM"
        Me.ToolTip1.SetToolTip(Me.LabelNorm, "Normal Sensitivity")
        '
        'LabelBar
        '
        Me.LabelBar.AutoSize = True
        Me.LabelBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBar.Location = New System.Drawing.Point(173, 10)
        Me.LabelBar.Name = "LabelBar"
        Me.LabelBar.Size = New System.Drawing.Size(15, 20)
        Me.LabelBar.TabIndex = 4
        Me.LabelBar.Text = "|"
        Me.ToolTip1.SetToolTip(Me.LabelBar, "Normal Sensitivity")
        '
        'FormRSSIMeterAdjust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 82)
        Me.Controls.Add(Me.LabelBar)
        Me.Controls.Add(Me.LabelNorm)
        Me.Controls.Add(Me.LabelMax)
        Me.Controls.Add(Me.LabelMin)
        Me.Controls.Add(Me.TrackBarRSSI)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(300, 120)
        Me.MinimumSize = New System.Drawing.Size(300, 120)
        Me.Name = "FormRSSIMeterAdjust"
        Me.Text = "RSSI Signal Meter Sensitivity"
        CType(Me.TrackBarRSSI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TrackBarRSSI As TrackBar
    Friend WithEvents LabelMin As Label
    Friend WithEvents LabelMax As Label
    Friend WithEvents LabelNorm As Label
    Friend WithEvents LabelBar As Label
    Friend WithEvents ToolTip1 As ToolTip
End Class
