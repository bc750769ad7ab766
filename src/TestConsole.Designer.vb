<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TestConsole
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
        Me.GroupBoxDevelopment = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxRSSI = New System.Windows.Forms.TextBox()
        Me.TextBoxCurrentCommand = New System.Windows.Forms.TextBox()
        Me.TextBoxReception = New System.Windows.Forms.TextBox()
        Me.TextBoxStatus = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonSend = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBoxTest = New System.Windows.Forms.TextBox()
        Me.RichTextBoxTest = New System.Windows.Forms.RichTextBox()
        Me.GroupBoxDevelopment.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxDevelopment
        '
        Me.GroupBoxDevelopment.Controls.Add(Me.Label1)
        Me.GroupBoxDevelopment.Controls.Add(Me.TextBoxRSSI)
        Me.GroupBoxDevelopment.Controls.Add(Me.TextBoxCurrentCommand)
        Me.GroupBoxDevelopment.Controls.Add(Me.TextBoxReception)
        Me.GroupBoxDevelopment.Controls.Add(Me.TextBoxStatus)
        Me.GroupBoxDevelopment.Controls.Add(Me.Button1)
        Me.GroupBoxDevelopment.Controls.Add(Me.ButtonSend)
        Me.GroupBoxDevelopment.Controls.Add(Me.Button2)
        Me.GroupBoxDevelopment.Controls.Add(Me.TextBoxTest)
        Me.GroupBoxDevelopment.Location = New System.Drawing.Point(12, 142)
        Me.GroupBoxDevelopment.Name = "GroupBoxDevelopment"
        Me.GroupBoxDevelopment.Size = New System.Drawing.Size(1012, 143)
        Me.GroupBoxDevelopment.TabIndex = 25
        Me.GroupBoxDevelopment.TabStop = False
        Me.GroupBoxDevelopment.Text = "For Sam's Development Use Only"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(372, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Up/Down Arrow To Recall Last Command"
        '
        'TextBoxRSSI
        '
        Me.TextBoxRSSI.Location = New System.Drawing.Point(6, 107)
        Me.TextBoxRSSI.Name = "TextBoxRSSI"
        Me.TextBoxRSSI.ReadOnly = True
        Me.TextBoxRSSI.Size = New System.Drawing.Size(1000, 20)
        Me.TextBoxRSSI.TabIndex = 39
        '
        'TextBoxCurrentCommand
        '
        Me.TextBoxCurrentCommand.Location = New System.Drawing.Point(221, 21)
        Me.TextBoxCurrentCommand.Name = "TextBoxCurrentCommand"
        Me.TextBoxCurrentCommand.ReadOnly = True
        Me.TextBoxCurrentCommand.Size = New System.Drawing.Size(144, 20)
        Me.TextBoxCurrentCommand.TabIndex = 38
        '
        'TextBoxReception
        '
        Me.TextBoxReception.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxReception.Location = New System.Drawing.Point(6, 80)
        Me.TextBoxReception.Name = "TextBoxReception"
        Me.TextBoxReception.ReadOnly = True
        Me.TextBoxReception.Size = New System.Drawing.Size(1000, 20)
        Me.TextBoxReception.TabIndex = 37
        '
        'TextBoxStatus
        '
        Me.TextBoxStatus.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxStatus.Location = New System.Drawing.Point(6, 53)
        Me.TextBoxStatus.Name = "TextBoxStatus"
        Me.TextBoxStatus.ReadOnly = True
        Me.TextBoxStatus.Size = New System.Drawing.Size(1000, 20)
        Me.TextBoxStatus.TabIndex = 36
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(6, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 23)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "Start Commands"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonSend
        '
        Me.ButtonSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSend.Location = New System.Drawing.Point(553, 19)
        Me.ButtonSend.Name = "ButtonSend"
        Me.ButtonSend.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSend.TabIndex = 0
        Me.ButtonSend.Text = "SEND"
        Me.ButtonSend.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(121, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 23)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "Stop Commands"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBoxTest
        '
        Me.TextBoxTest.Location = New System.Drawing.Point(371, 21)
        Me.TextBoxTest.Name = "TextBoxTest"
        Me.TextBoxTest.Size = New System.Drawing.Size(167, 20)
        Me.TextBoxTest.TabIndex = 0
        '
        'RichTextBoxTest
        '
        Me.RichTextBoxTest.Location = New System.Drawing.Point(12, 6)
        Me.RichTextBoxTest.Name = "RichTextBoxTest"
        Me.RichTextBoxTest.ReadOnly = True
        Me.RichTextBoxTest.Size = New System.Drawing.Size(754, 130)
        Me.RichTextBoxTest.TabIndex = 26
        Me.RichTextBoxTest.Text = ""
        '
        'TestConsole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 297)
        Me.Controls.Add(Me.RichTextBoxTest)
        Me.Controls.Add(Me.GroupBoxDevelopment)
        Me.Name = "TestConsole"
        Me.Text = "TestConsole"
        Me.GroupBoxDevelopment.ResumeLayout(False)
        Me.GroupBoxDevelopment.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBoxDevelopment As GroupBox
    Friend WithEvents TextBoxReception As TextBox
    Friend WithEvents TextBoxStatus As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents ButtonSend As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents TextBoxTest As TextBox
    Friend WithEvents RichTextBoxTest As RichTextBox
    Friend WithEvents TextBoxCurrentCommand As TextBox
    Friend WithEvents TextBoxRSSI As TextBox
    Friend WithEvents Label1 As Label
End Class
