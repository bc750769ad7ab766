<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFind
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
        Me.LabelFind1 = New System.Windows.Forms.Label()
        Me.TextBoxFindText = New System.Windows.Forms.TextBox()
        Me.ButtonFind = New System.Windows.Forms.Button()
        Me.TextBoxFindFreq = New System.Windows.Forms.TextBox()
        Me.LabelText = New System.Windows.Forms.Label()
        Me.LabelFreq = New System.Windows.Forms.Label()
        Me.LabelOr = New System.Windows.Forms.Label()
        Me.ButtonFindAll = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelFind1
        '
        Me.LabelFind1.AutoSize = True
        Me.LabelFind1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFind1.Location = New System.Drawing.Point(3, 9)
        Me.LabelFind1.Name = "LabelFind1"
        Me.LabelFind1.Size = New System.Drawing.Size(235, 16)
        Me.LabelFind1.TabIndex = 0
        Me.LabelFind1.Text = "Enter text string and/or frequency"
        '
        'TextBoxFindText
        '
        Me.TextBoxFindText.Location = New System.Drawing.Point(81, 34)
        Me.TextBoxFindText.Name = "TextBoxFindText"
        Me.TextBoxFindText.Size = New System.Drawing.Size(157, 20)
        Me.TextBoxFindText.TabIndex = 1
        '
        'ButtonFind
        '
        Me.ButtonFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonFind.Location = New System.Drawing.Point(123, 92)
        Me.ButtonFind.Name = "ButtonFind"
        Me.ButtonFind.Size = New System.Drawing.Size(55, 23)
        Me.ButtonFind.TabIndex = 3
        Me.ButtonFind.Text = "Find"
        Me.ButtonFind.UseVisualStyleBackColor = True
        '
        'TextBoxFindFreq
        '
        Me.TextBoxFindFreq.Location = New System.Drawing.Point(81, 66)
        Me.TextBoxFindFreq.Name = "TextBoxFindFreq"
        Me.TextBoxFindFreq.Size = New System.Drawing.Size(157, 20)
        Me.TextBoxFindFreq.TabIndex = 2
        '
        'LabelText
        '
        Me.LabelText.AutoSize = True
        Me.LabelText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelText.Location = New System.Drawing.Point(6, 37)
        Me.LabelText.Name = "LabelText"
        Me.LabelText.Size = New System.Drawing.Size(69, 13)
        Me.LabelText.TabIndex = 4
        Me.LabelText.Text = "Text String"
        '
        'LabelFreq
        '
        Me.LabelFreq.AutoSize = True
        Me.LabelFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFreq.Location = New System.Drawing.Point(6, 69)
        Me.LabelFreq.Name = "LabelFreq"
        Me.LabelFreq.Size = New System.Drawing.Size(66, 13)
        Me.LabelFreq.TabIndex = 5
        Me.LabelFreq.Text = "Frequency"
        '
        'LabelOr
        '
        Me.LabelOr.AutoSize = True
        Me.LabelOr.Location = New System.Drawing.Point(219, 84)
        Me.LabelOr.Name = "LabelOr"
        Me.LabelOr.Size = New System.Drawing.Size(0, 13)
        Me.LabelOr.TabIndex = 7
        '
        'ButtonFindAll
        '
        Me.ButtonFindAll.Location = New System.Drawing.Point(183, 92)
        Me.ButtonFindAll.Name = "ButtonFindAll"
        Me.ButtonFindAll.Size = New System.Drawing.Size(55, 23)
        Me.ButtonFindAll.TabIndex = 4
        Me.ButtonFindAll.Text = "Find All"
        Me.ButtonFindAll.UseVisualStyleBackColor = True
        '
        'FormFind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(245, 117)
        Me.Controls.Add(Me.ButtonFindAll)
        Me.Controls.Add(Me.LabelOr)
        Me.Controls.Add(Me.LabelFreq)
        Me.Controls.Add(Me.LabelText)
        Me.Controls.Add(Me.TextBoxFindFreq)
        Me.Controls.Add(Me.ButtonFind)
        Me.Controls.Add(Me.TextBoxFindText)
        Me.Controls.Add(Me.LabelFind1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FormFind"
        Me.Text = "Find"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelFind1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFindText As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFind As System.Windows.Forms.Button
    Friend WithEvents TextBoxFindFreq As System.Windows.Forms.TextBox
    Friend WithEvents LabelText As System.Windows.Forms.Label
    Friend WithEvents LabelFreq As System.Windows.Forms.Label
    Friend WithEvents LabelOr As System.Windows.Forms.Label
    Friend WithEvents ButtonFindAll As System.Windows.Forms.Button
End Class
