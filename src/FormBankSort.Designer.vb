<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBankSort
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
        Me.DataGridViewBank = New System.Windows.Forms.DataGridView()
        Me.Bank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bank_Name_Tag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name_Tag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frequency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modulation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CDValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Delay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lockout = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Priority = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBankLoad = New System.Windows.Forms.GroupBox()
        Me.ButtonLoadBank1 = New System.Windows.Forms.Button()
        Me.ButtonLoadBank2 = New System.Windows.Forms.Button()
        Me.ButtonLoadBank10 = New System.Windows.Forms.Button()
        Me.ButtonLoadBank3 = New System.Windows.Forms.Button()
        Me.ButtonLoadBank9 = New System.Windows.Forms.Button()
        Me.ButtonLoadBank4 = New System.Windows.Forms.Button()
        Me.ButtonLoadBank8 = New System.Windows.Forms.Button()
        Me.ButtonLoadBank5 = New System.Windows.Forms.Button()
        Me.ButtonLoadBank7 = New System.Windows.Forms.Button()
        Me.ButtonLoadBank6 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonCommit = New System.Windows.Forms.Button()
        Me.GroupBoxCommit = New System.Windows.Forms.GroupBox()
        CType(Me.DataGridViewBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBankLoad.SuspendLayout()
        Me.GroupBoxCommit.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewBank
        '
        Me.DataGridViewBank.AllowUserToAddRows = False
        Me.DataGridViewBank.AllowUserToDeleteRows = False
        Me.DataGridViewBank.AllowUserToResizeColumns = False
        Me.DataGridViewBank.AllowUserToResizeRows = False
        Me.DataGridViewBank.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewBank.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewBank.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewBank.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bank, Me.Bank_Name_Tag, Me.Channel, Me.Name_Tag, Me.Frequency, Me.Modulation, Me.Tone, Me.CDValue, Me.Delay, Me.Lockout, Me.Priority})
        Me.DataGridViewBank.Location = New System.Drawing.Point(12, 68)
        Me.DataGridViewBank.Name = "DataGridViewBank"
        Me.DataGridViewBank.RowHeadersWidth = 20
        Me.DataGridViewBank.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewBank.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridViewBank.Size = New System.Drawing.Size(807, 590)
        Me.DataGridViewBank.TabIndex = 1
        '
        'Bank
        '
        Me.Bank.HeaderText = "Bank"
        Me.Bank.MinimumWidth = 35
        Me.Bank.Name = "Bank"
        Me.Bank.ReadOnly = True
        Me.Bank.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Bank.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Bank.ToolTipText = "Not Sortable"
        '
        'Bank_Name_Tag
        '
        Me.Bank_Name_Tag.HeaderText = "Bank Name Tag"
        Me.Bank_Name_Tag.MinimumWidth = 125
        Me.Bank_Name_Tag.Name = "Bank_Name_Tag"
        Me.Bank_Name_Tag.ReadOnly = True
        Me.Bank_Name_Tag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Bank_Name_Tag.ToolTipText = "Not Sortable"
        '
        'Channel
        '
        Me.Channel.HeaderText = "Channel Number"
        Me.Channel.MinimumWidth = 50
        Me.Channel.Name = "Channel"
        Me.Channel.ReadOnly = True
        Me.Channel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Channel.ToolTipText = "Click To Sort"
        '
        'Name_Tag
        '
        Me.Name_Tag.HeaderText = "Channel Name Tag"
        Me.Name_Tag.MinimumWidth = 125
        Me.Name_Tag.Name = "Name_Tag"
        Me.Name_Tag.ReadOnly = True
        Me.Name_Tag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Name_Tag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Name_Tag.ToolTipText = "Click To Sort"
        '
        'Frequency
        '
        Me.Frequency.HeaderText = "Frequency"
        Me.Frequency.MinimumWidth = 70
        Me.Frequency.Name = "Frequency"
        Me.Frequency.ReadOnly = True
        Me.Frequency.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Frequency.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Frequency.ToolTipText = "Click To Sort"
        '
        'Modulation
        '
        Me.Modulation.HeaderText = "Modulation"
        Me.Modulation.MinimumWidth = 65
        Me.Modulation.Name = "Modulation"
        Me.Modulation.ReadOnly = True
        Me.Modulation.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Modulation.ToolTipText = "Click To Sort"
        '
        'Tone
        '
        Me.Tone.HeaderText = "CTCSS/DCS"
        Me.Tone.MinimumWidth = 75
        Me.Tone.Name = "Tone"
        Me.Tone.ReadOnly = True
        Me.Tone.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Tone.ToolTipText = "Click To Sort"
        '
        'CDValue
        '
        Me.CDValue.HeaderText = "C/D Value"
        Me.CDValue.MinimumWidth = 50
        Me.CDValue.Name = "CDValue"
        Me.CDValue.ReadOnly = True
        Me.CDValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CDValue.ToolTipText = "Click To Sort"
        '
        'Delay
        '
        Me.Delay.HeaderText = "Delay"
        Me.Delay.MinimumWidth = 45
        Me.Delay.Name = "Delay"
        Me.Delay.ReadOnly = True
        Me.Delay.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Delay.ToolTipText = "Click To Sort"
        '
        'Lockout
        '
        Me.Lockout.HeaderText = "Lockout"
        Me.Lockout.MinimumWidth = 85
        Me.Lockout.Name = "Lockout"
        Me.Lockout.ReadOnly = True
        Me.Lockout.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lockout.ToolTipText = "Click To Sort"
        '
        'Priority
        '
        Me.Priority.HeaderText = "Priority"
        Me.Priority.MinimumWidth = 50
        Me.Priority.Name = "Priority"
        Me.Priority.ReadOnly = True
        Me.Priority.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Priority.ToolTipText = "Click To Sort"
        '
        'GroupBankLoad
        '
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank1)
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank2)
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank10)
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank3)
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank9)
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank4)
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank8)
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank5)
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank7)
        Me.GroupBankLoad.Controls.Add(Me.ButtonLoadBank6)
        Me.GroupBankLoad.Location = New System.Drawing.Point(12, 12)
        Me.GroupBankLoad.Name = "GroupBankLoad"
        Me.GroupBankLoad.Size = New System.Drawing.Size(706, 50)
        Me.GroupBankLoad.TabIndex = 15
        Me.GroupBankLoad.TabStop = False
        Me.GroupBankLoad.Text = "Bank Load Controls"
        Me.ToolTip1.SetToolTip(Me.GroupBankLoad, "Select Bank To Load")
        Me.GroupBankLoad.UseCompatibleTextRendering = True
        '
        'ButtonLoadBank1
        '
        Me.ButtonLoadBank1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank1.Location = New System.Drawing.Point(10, 20)
        Me.ButtonLoadBank1.Name = "ButtonLoadBank1"
        Me.ButtonLoadBank1.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank1.TabIndex = 3
        Me.ButtonLoadBank1.Text = "Bank 1"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank1, "Load Bank 1")
        Me.ButtonLoadBank1.UseVisualStyleBackColor = True
        '
        'ButtonLoadBank2
        '
        Me.ButtonLoadBank2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank2.Location = New System.Drawing.Point(80, 20)
        Me.ButtonLoadBank2.Name = "ButtonLoadBank2"
        Me.ButtonLoadBank2.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank2.TabIndex = 4
        Me.ButtonLoadBank2.Text = "Bank 2"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank2, "Load Bank 2")
        Me.ButtonLoadBank2.UseVisualStyleBackColor = True
        '
        'ButtonLoadBank10
        '
        Me.ButtonLoadBank10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank10.Location = New System.Drawing.Point(640, 20)
        Me.ButtonLoadBank10.Name = "ButtonLoadBank10"
        Me.ButtonLoadBank10.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank10.TabIndex = 12
        Me.ButtonLoadBank10.Text = "Bank 10"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank10, "Load Bank 10")
        Me.ButtonLoadBank10.UseVisualStyleBackColor = True
        '
        'ButtonLoadBank3
        '
        Me.ButtonLoadBank3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank3.Location = New System.Drawing.Point(150, 20)
        Me.ButtonLoadBank3.Name = "ButtonLoadBank3"
        Me.ButtonLoadBank3.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank3.TabIndex = 5
        Me.ButtonLoadBank3.Text = "Bank 3"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank3, "Load Bank 3")
        Me.ButtonLoadBank3.UseVisualStyleBackColor = True
        '
        'ButtonLoadBank9
        '
        Me.ButtonLoadBank9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank9.Location = New System.Drawing.Point(570, 20)
        Me.ButtonLoadBank9.Name = "ButtonLoadBank9"
        Me.ButtonLoadBank9.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank9.TabIndex = 11
        Me.ButtonLoadBank9.Text = "Bank 9"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank9, "Load Bank 9")
        Me.ButtonLoadBank9.UseVisualStyleBackColor = True
        '
        'ButtonLoadBank4
        '
        Me.ButtonLoadBank4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank4.Location = New System.Drawing.Point(220, 20)
        Me.ButtonLoadBank4.Name = "ButtonLoadBank4"
        Me.ButtonLoadBank4.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank4.TabIndex = 6
        Me.ButtonLoadBank4.Text = "Bank 4"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank4, "Load Bank 4")
        Me.ButtonLoadBank4.UseVisualStyleBackColor = True
        '
        'ButtonLoadBank8
        '
        Me.ButtonLoadBank8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank8.Location = New System.Drawing.Point(500, 20)
        Me.ButtonLoadBank8.Name = "ButtonLoadBank8"
        Me.ButtonLoadBank8.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank8.TabIndex = 10
        Me.ButtonLoadBank8.Text = "Bank 8"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank8, "Load Bank 8")
        Me.ButtonLoadBank8.UseVisualStyleBackColor = True
        '
        'ButtonLoadBank5
        '
        Me.ButtonLoadBank5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank5.Location = New System.Drawing.Point(290, 20)
        Me.ButtonLoadBank5.Name = "ButtonLoadBank5"
        Me.ButtonLoadBank5.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank5.TabIndex = 7
        Me.ButtonLoadBank5.Text = "Bank 5"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank5, "Load Bank 5")
        Me.ButtonLoadBank5.UseVisualStyleBackColor = True
        '
        'ButtonLoadBank7
        '
        Me.ButtonLoadBank7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank7.Location = New System.Drawing.Point(430, 20)
        Me.ButtonLoadBank7.Name = "ButtonLoadBank7"
        Me.ButtonLoadBank7.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank7.TabIndex = 9
        Me.ButtonLoadBank7.Text = "Bank 7"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank7, "Load Bank 7")
        Me.ButtonLoadBank7.UseVisualStyleBackColor = True
        '
        'ButtonLoadBank6
        '
        Me.ButtonLoadBank6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLoadBank6.Location = New System.Drawing.Point(360, 20)
        Me.ButtonLoadBank6.Name = "ButtonLoadBank6"
        Me.ButtonLoadBank6.Size = New System.Drawing.Size(60, 20)
        Me.ButtonLoadBank6.TabIndex = 8
        Me.ButtonLoadBank6.Text = "Bank 6"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadBank6, "Load Bank 6")
        Me.ButtonLoadBank6.UseVisualStyleBackColor = True
        '
        'ButtonCommit
        '
        Me.ButtonCommit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonCommit.Location = New System.Drawing.Point(6, 17)
        Me.ButtonCommit.Name = "ButtonCommit"
        Me.ButtonCommit.Size = New System.Drawing.Size(82, 23)
        Me.ButtonCommit.TabIndex = 16
        Me.ButtonCommit.Text = "Commit Sort"
        Me.ToolTip1.SetToolTip(Me.ButtonCommit, "Commit Sort Changes")
        Me.ButtonCommit.UseVisualStyleBackColor = True
        '
        'GroupBoxCommit
        '
        Me.GroupBoxCommit.Controls.Add(Me.ButtonCommit)
        Me.GroupBoxCommit.Location = New System.Drawing.Point(725, 12)
        Me.GroupBoxCommit.Name = "GroupBoxCommit"
        Me.GroupBoxCommit.Size = New System.Drawing.Size(94, 50)
        Me.GroupBoxCommit.TabIndex = 17
        Me.GroupBoxCommit.TabStop = False
        Me.GroupBoxCommit.Text = "Commit Sort"
        Me.ToolTip1.SetToolTip(Me.GroupBoxCommit, "Commit Changes Back To Scanner And Scan Banks Form")
        '
        'FormBankSort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 681)
        Me.Controls.Add(Me.GroupBoxCommit)
        Me.Controls.Add(Me.GroupBankLoad)
        Me.Controls.Add(Me.DataGridViewBank)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(845, 720)
        Me.MinimumSize = New System.Drawing.Size(845, 720)
        Me.Name = "FormBankSort"
        Me.Text = "Form Bank Sort"
        Me.ToolTip1.SetToolTip(Me, "Form To Load and Sort a Bank")
        CType(Me.DataGridViewBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBankLoad.ResumeLayout(False)
        Me.GroupBoxCommit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewBank As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBankLoad As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonLoadBank1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonLoadBank2 As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadBank10 As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadBank3 As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadBank9 As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadBank4 As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadBank8 As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadBank5 As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadBank7 As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadBank6 As System.Windows.Forms.Button
    Friend WithEvents ButtonCommit As System.Windows.Forms.Button
    Friend WithEvents GroupBoxCommit As System.Windows.Forms.GroupBox
    Friend WithEvents Bank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bank_Name_Tag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Channel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Name_Tag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Frequency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Modulation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CDValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lockout As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Priority As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
