<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDirectFreqInput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDirectFreqInput))
        Me.LabelEnterFreq = New System.Windows.Forms.Label()
        Me.TextBoxFreqInput = New System.Windows.Forms.TextBox()
        Me.ButtonFreqEnter = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'LabelEnterFreq
        '
        Me.LabelEnterFreq.AutoSize = True
        Me.LabelEnterFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEnterFreq.Location = New System.Drawing.Point(4, 4)
        Me.LabelEnterFreq.Name = "LabelEnterFreq"
        Me.LabelEnterFreq.Size = New System.Drawing.Size(137, 13)
        Me.LabelEnterFreq.TabIndex = 0
        Me.LabelEnterFreq.Text = "Enter Frequency - MHz"
        '
        'TextBoxFreqInput
        '
        Me.TextBoxFreqInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFreqInput.Location = New System.Drawing.Point(7, 20)
        Me.TextBoxFreqInput.Name = "TextBoxFreqInput"
        Me.TextBoxFreqInput.Size = New System.Drawing.Size(145, 38)
        Me.TextBoxFreqInput.TabIndex = 1
        Me.TextBoxFreqInput.Text = "0000.0000"
        Me.ToolTip1.SetToolTip(Me.TextBoxFreqInput, "Enter Frequency MHz")
        '
        'ButtonFreqEnter
        '
        Me.ButtonFreqEnter.Location = New System.Drawing.Point(158, 20)
        Me.ButtonFreqEnter.Name = "ButtonFreqEnter"
        Me.ButtonFreqEnter.Size = New System.Drawing.Size(56, 38)
        Me.ButtonFreqEnter.TabIndex = 2
        Me.ButtonFreqEnter.Text = "ENTER"
        Me.ToolTip1.SetToolTip(Me.ButtonFreqEnter, "Tune to Frequency")
        Me.ButtonFreqEnter.UseVisualStyleBackColor = True
        '
        'FormDirectFreqInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(217, 63)
        Me.Controls.Add(Me.ButtonFreqEnter)
        Me.Controls.Add(Me.TextBoxFreqInput)
        Me.Controls.Add(Me.LabelEnterFreq)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDirectFreqInput"
        Me.Text = "Direct Frequency Tune"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelEnterFreq As System.Windows.Forms.Label
    Friend WithEvents TextBoxFreqInput As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFreqEnter As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
