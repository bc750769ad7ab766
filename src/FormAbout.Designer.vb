<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAbout))
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        Me.LabelProductAuthor = New System.Windows.Forms.Label()
        Me.RichTextBoxDescription = New System.Windows.Forms.RichTextBox()
        Me.ButtonRegister = New System.Windows.Forms.Button()
        Me.TextBoxUser = New System.Windows.Forms.TextBox()
        Me.LabelUser = New System.Windows.Forms.Label()
        Me.LabelKey = New System.Windows.Forms.Label()
        Me.ButtonCheckForUpdate = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.LabelInstruction = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'LabelProductName
        '
        Me.LabelProductName.AutoSize = True
        Me.LabelProductName.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProductName.Location = New System.Drawing.Point(12, 9)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(96, 16)
        Me.LabelProductName.TabIndex = 0
        Me.LabelProductName.Text = "ProductName"
        Me.ToolTip1.SetToolTip(Me.LabelProductName, "Product Name")
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion.Location = New System.Drawing.Point(13, 34)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(64, 16)
        Me.LabelVersion.TabIndex = 1
        Me.LabelVersion.Text = "Version"
        Me.ToolTip1.SetToolTip(Me.LabelVersion, "Product Version")
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyright.Location = New System.Drawing.Point(13, 59)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(80, 16)
        Me.LabelCopyright.TabIndex = 2
        Me.LabelCopyright.Text = "Copyright"
        Me.ToolTip1.SetToolTip(Me.LabelCopyright, "Product Copyright")
        '
        'LabelProductAuthor
        '
        Me.LabelProductAuthor.AutoSize = True
        Me.LabelProductAuthor.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProductAuthor.Location = New System.Drawing.Point(13, 84)
        Me.LabelProductAuthor.Name = "LabelProductAuthor"
        Me.LabelProductAuthor.Size = New System.Drawing.Size(56, 16)
        Me.LabelProductAuthor.TabIndex = 3
        Me.LabelProductAuthor.Text = "Author"
        Me.ToolTip1.SetToolTip(Me.LabelProductAuthor, "Product Author")
        '
        'RichTextBoxDescription
        '
        Me.RichTextBoxDescription.Location = New System.Drawing.Point(16, 115)
        Me.RichTextBoxDescription.MaximumSize = New System.Drawing.Size(600, 175)
        Me.RichTextBoxDescription.MinimumSize = New System.Drawing.Size(600, 175)
        Me.RichTextBoxDescription.Name = "RichTextBoxDescription"
        Me.RichTextBoxDescription.ReadOnly = True
        Me.RichTextBoxDescription.Size = New System.Drawing.Size(600, 175)
        Me.RichTextBoxDescription.TabIndex = 4
        Me.RichTextBoxDescription.Text = ""
        Me.ToolTip1.SetToolTip(Me.RichTextBoxDescription, "Product Information & Licence Agreement")
        '
        'ButtonRegister
        '
        Me.ButtonRegister.Location = New System.Drawing.Point(318, 300)
        Me.ButtonRegister.Name = "ButtonRegister"
        Me.ButtonRegister.Size = New System.Drawing.Size(89, 23)
        Me.ButtonRegister.TabIndex = 5
        Me.ButtonRegister.Text = "Register Now"
        Me.ToolTip1.SetToolTip(Me.ButtonRegister, "Open Registration Web Page")
        Me.ButtonRegister.UseVisualStyleBackColor = True
        '
        'TextBoxUser
        '
        Me.TextBoxUser.Location = New System.Drawing.Point(89, 300)
        Me.TextBoxUser.Name = "TextBoxUser"
        Me.TextBoxUser.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxUser.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.TextBoxUser, "Enter registered user name here")
        '
        'LabelUser
        '
        Me.LabelUser.AutoSize = True
        Me.LabelUser.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUser.Location = New System.Drawing.Point(13, 302)
        Me.LabelUser.Name = "LabelUser"
        Me.LabelUser.Size = New System.Drawing.Size(70, 14)
        Me.LabelUser.TabIndex = 7
        Me.LabelUser.Text = "User Name"
        '
        'LabelKey
        '
        Me.LabelKey.AutoSize = True
        Me.LabelKey.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelKey.Location = New System.Drawing.Point(207, 303)
        Me.LabelKey.Name = "LabelKey"
        Me.LabelKey.Size = New System.Drawing.Size(28, 14)
        Me.LabelKey.TabIndex = 8
        Me.LabelKey.Text = "Key"
        Me.ToolTip1.SetToolTip(Me.LabelKey, "Registration Status")
        '
        'ButtonCheckForUpdate
        '
        Me.ButtonCheckForUpdate.Location = New System.Drawing.Point(413, 300)
        Me.ButtonCheckForUpdate.Name = "ButtonCheckForUpdate"
        Me.ButtonCheckForUpdate.Size = New System.Drawing.Size(145, 23)
        Me.ButtonCheckForUpdate.TabIndex = 9
        Me.ButtonCheckForUpdate.Text = "Check For Program Update"
        Me.ToolTip1.SetToolTip(Me.ButtonCheckForUpdate, "Check for Program Update")
        Me.ButtonCheckForUpdate.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(564, 300)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(50, 23)
        Me.ButtonOK.TabIndex = 10
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'LabelInstruction
        '
        Me.LabelInstruction.AutoSize = True
        Me.LabelInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInstruction.Location = New System.Drawing.Point(13, 329)
        Me.LabelInstruction.Name = "LabelInstruction"
        Me.LabelInstruction.Size = New System.Drawing.Size(67, 13)
        Me.LabelInstruction.TabIndex = 11
        Me.LabelInstruction.Text = "Instruction"
        Me.ToolTip1.SetToolTip(Me.LabelInstruction, "You must shut down and restart the program for registration to be recorded")
        '
        'FormAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 342)
        Me.Controls.Add(Me.LabelInstruction)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCheckForUpdate)
        Me.Controls.Add(Me.LabelKey)
        Me.Controls.Add(Me.LabelUser)
        Me.Controls.Add(Me.TextBoxUser)
        Me.Controls.Add(Me.ButtonRegister)
        Me.Controls.Add(Me.RichTextBoxDescription)
        Me.Controls.Add(Me.LabelProductAuthor)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelProductName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(645, 380)
        Me.MinimumSize = New System.Drawing.Size(645, 380)
        Me.Name = "FormAbout"
        Me.Text = "FormAbout"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents LabelProductAuthor As System.Windows.Forms.Label
    Friend WithEvents ButtonRegister As System.Windows.Forms.Button
    Friend WithEvents TextBoxUser As System.Windows.Forms.TextBox
    Friend WithEvents LabelUser As System.Windows.Forms.Label
    Friend WithEvents LabelKey As System.Windows.Forms.Label
    Friend WithEvents ButtonCheckForUpdate As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As Button
    Friend WithEvents LabelInstruction As Label
    Public WithEvents RichTextBoxDescription As RichTextBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
