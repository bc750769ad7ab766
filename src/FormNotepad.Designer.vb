<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNotepad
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
        Me.GroupBoxNotepad = New System.Windows.Forms.GroupBox()
        Me.LabelAS = New System.Windows.Forms.Label()
        Me.LabelAE = New System.Windows.Forms.Label()
        Me.CheckBoxAutoLog = New System.Windows.Forms.CheckBox()
        Me.butNotepadClear = New System.Windows.Forms.Button()
        Me.butNotepadBot = New System.Windows.Forms.Button()
        Me.butNotepadTop = New System.Windows.Forms.Button()
        Me.txtNotepad = New System.Windows.Forms.TextBox()
        Me.lblNotepadSize = New System.Windows.Forms.Label()
        Me.CheckBoxAutosave = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupAutosave = New System.Windows.Forms.GroupBox()
        Me.ButtonFreqLog = New System.Windows.Forms.Button()
        Me.ButtonBottomASD = New System.Windows.Forms.Button()
        Me.ButtonTopASD = New System.Windows.Forms.Button()
        Me.ButtonAutosavedClear = New System.Windows.Forms.Button()
        Me.DataGridViewAutosaved = New System.Windows.Forms.DataGridView()
        Me.location_number = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frequency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modulation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.name_tag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.channel_number = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hit_count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBoxNotepad.SuspendLayout()
        Me.GroupAutosave.SuspendLayout()
        CType(Me.DataGridViewAutosaved, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxNotepad
        '
        Me.GroupBoxNotepad.Controls.Add(Me.LabelAS)
        Me.GroupBoxNotepad.Controls.Add(Me.LabelAE)
        Me.GroupBoxNotepad.Controls.Add(Me.CheckBoxAutoLog)
        Me.GroupBoxNotepad.Controls.Add(Me.butNotepadClear)
        Me.GroupBoxNotepad.Controls.Add(Me.butNotepadBot)
        Me.GroupBoxNotepad.Controls.Add(Me.butNotepadTop)
        Me.GroupBoxNotepad.Controls.Add(Me.txtNotepad)
        Me.GroupBoxNotepad.Controls.Add(Me.lblNotepadSize)
        Me.GroupBoxNotepad.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBoxNotepad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxNotepad.Location = New System.Drawing.Point(3, 12)
        Me.GroupBoxNotepad.Name = "GroupBoxNotepad"
        Me.GroupBoxNotepad.Size = New System.Drawing.Size(690, 260)
        Me.GroupBoxNotepad.TabIndex = 52
        Me.GroupBoxNotepad.TabStop = False
        Me.GroupBoxNotepad.Text = "Notepad (double click to date, time, frequency and mode stamp entry)"
        Me.ToolTip1.SetToolTip(Me.GroupBoxNotepad, "Notepad Area")
        '
        'LabelAS
        '
        Me.LabelAS.AutoSize = True
        Me.LabelAS.Location = New System.Drawing.Point(377, 234)
        Me.LabelAS.Name = "LabelAS"
        Me.LabelAS.Size = New System.Drawing.Size(80, 13)
        Me.LabelAS.TabIndex = 8
        Me.LabelAS.Text = "AS=AutoSaved"
        '
        'LabelAE
        '
        Me.LabelAE.AutoSize = True
        Me.LabelAE.Location = New System.Drawing.Point(282, 234)
        Me.LabelAE.Name = "LabelAE"
        Me.LabelAE.Size = New System.Drawing.Size(76, 13)
        Me.LabelAE.TabIndex = 7
        Me.LabelAE.Text = "AE=Auto Entry"
        '
        'CheckBoxAutoLog
        '
        Me.CheckBoxAutoLog.AutoSize = True
        Me.CheckBoxAutoLog.Location = New System.Drawing.Point(7, 228)
        Me.CheckBoxAutoLog.Name = "CheckBoxAutoLog"
        Me.CheckBoxAutoLog.Size = New System.Drawing.Size(69, 17)
        Me.CheckBoxAutoLog.TabIndex = 6
        Me.CheckBoxAutoLog.Text = "Auto Log"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAutoLog, "Enable Auto Log found frequency")
        Me.CheckBoxAutoLog.UseVisualStyleBackColor = True
        '
        'butNotepadClear
        '
        Me.butNotepadClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butNotepadClear.Location = New System.Drawing.Point(579, 230)
        Me.butNotepadClear.Name = "butNotepadClear"
        Me.butNotepadClear.Size = New System.Drawing.Size(95, 20)
        Me.butNotepadClear.TabIndex = 4
        Me.butNotepadClear.Text = "Clear Notepad"
        Me.ToolTip1.SetToolTip(Me.butNotepadClear, "Clear current Notepad Data")
        Me.butNotepadClear.UseVisualStyleBackColor = True
        '
        'butNotepadBot
        '
        Me.butNotepadBot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butNotepadBot.Location = New System.Drawing.Point(184, 230)
        Me.butNotepadBot.Name = "butNotepadBot"
        Me.butNotepadBot.Size = New System.Drawing.Size(80, 20)
        Me.butNotepadBot.TabIndex = 3
        Me.butNotepadBot.Text = "Goto Bottom"
        Me.ToolTip1.SetToolTip(Me.butNotepadBot, "Go to bottom of Notepad Data")
        Me.butNotepadBot.UseVisualStyleBackColor = True
        '
        'butNotepadTop
        '
        Me.butNotepadTop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butNotepadTop.Location = New System.Drawing.Point(88, 230)
        Me.butNotepadTop.Name = "butNotepadTop"
        Me.butNotepadTop.Size = New System.Drawing.Size(80, 20)
        Me.butNotepadTop.TabIndex = 2
        Me.butNotepadTop.Text = "Goto Top"
        Me.ToolTip1.SetToolTip(Me.butNotepadTop, "Got to top of Notepad Data")
        Me.butNotepadTop.UseVisualStyleBackColor = True
        '
        'txtNotepad
        '
        Me.txtNotepad.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotepad.Location = New System.Drawing.Point(7, 22)
        Me.txtNotepad.MaxLength = 2147483647
        Me.txtNotepad.Multiline = True
        Me.txtNotepad.Name = "txtNotepad"
        Me.txtNotepad.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotepad.Size = New System.Drawing.Size(667, 200)
        Me.txtNotepad.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtNotepad, "Notepad input area.  Mouse  double click to add entry")
        Me.txtNotepad.WordWrap = False
        '
        'lblNotepadSize
        '
        Me.lblNotepadSize.AutoSize = True
        Me.lblNotepadSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotepadSize.Location = New System.Drawing.Point(350, 0)
        Me.lblNotepadSize.Name = "lblNotepadSize"
        Me.lblNotepadSize.Size = New System.Drawing.Size(74, 13)
        Me.lblNotepadSize.TabIndex = 0
        Me.lblNotepadSize.Text = "Notepad_Size"
        Me.ToolTip1.SetToolTip(Me.lblNotepadSize, "Displays current notepad size and size warning messages")
        '
        'CheckBoxAutosave
        '
        Me.CheckBoxAutosave.AutoSize = True
        Me.CheckBoxAutosave.Location = New System.Drawing.Point(6, 230)
        Me.CheckBoxAutosave.Name = "CheckBoxAutosave"
        Me.CheckBoxAutosave.Size = New System.Drawing.Size(76, 17)
        Me.CheckBoxAutosave.TabIndex = 7
        Me.CheckBoxAutosave.Text = "Auto Save"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAutosave, "Enable Auto Save found frequency")
        Me.CheckBoxAutosave.UseVisualStyleBackColor = True
        '
        'GroupAutosave
        '
        Me.GroupAutosave.Controls.Add(Me.ButtonFreqLog)
        Me.GroupAutosave.Controls.Add(Me.ButtonBottomASD)
        Me.GroupAutosave.Controls.Add(Me.ButtonTopASD)
        Me.GroupAutosave.Controls.Add(Me.CheckBoxAutosave)
        Me.GroupAutosave.Controls.Add(Me.ButtonAutosavedClear)
        Me.GroupAutosave.Controls.Add(Me.DataGridViewAutosaved)
        Me.GroupAutosave.Location = New System.Drawing.Point(3, 277)
        Me.GroupAutosave.Name = "GroupAutosave"
        Me.GroupAutosave.Size = New System.Drawing.Size(690, 260)
        Me.GroupAutosave.TabIndex = 53
        Me.GroupAutosave.TabStop = False
        Me.GroupAutosave.Text = "Auto Saved Frequencies    (double click entry to Fast Tune to frequency)"
        Me.ToolTip1.SetToolTip(Me.GroupAutosave, "Auto Saved Area (double click entry to Fast Tune to frequency)")
        '
        'ButtonFreqLog
        '
        Me.ButtonFreqLog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonFreqLog.Location = New System.Drawing.Point(579, 227)
        Me.ButtonFreqLog.Name = "ButtonFreqLog"
        Me.ButtonFreqLog.Size = New System.Drawing.Size(95, 23)
        Me.ButtonFreqLog.TabIndex = 10
        Me.ButtonFreqLog.Text = "View Freq Log"
        Me.ToolTip1.SetToolTip(Me.ButtonFreqLog, "View Frequency Log File Form")
        Me.ButtonFreqLog.UseVisualStyleBackColor = True
        '
        'ButtonBottomASD
        '
        Me.ButtonBottomASD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonBottomASD.Location = New System.Drawing.Point(184, 230)
        Me.ButtonBottomASD.Name = "ButtonBottomASD"
        Me.ButtonBottomASD.Size = New System.Drawing.Size(80, 20)
        Me.ButtonBottomASD.TabIndex = 9
        Me.ButtonBottomASD.Text = "Goto Bottom"
        Me.ToolTip1.SetToolTip(Me.ButtonBottomASD, "Go to bottom of Autosaved Data")
        Me.ButtonBottomASD.UseVisualStyleBackColor = True
        '
        'ButtonTopASD
        '
        Me.ButtonTopASD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonTopASD.Location = New System.Drawing.Point(88, 230)
        Me.ButtonTopASD.Name = "ButtonTopASD"
        Me.ButtonTopASD.Size = New System.Drawing.Size(80, 20)
        Me.ButtonTopASD.TabIndex = 8
        Me.ButtonTopASD.Text = "Goto Top"
        Me.ToolTip1.SetToolTip(Me.ButtonTopASD, "Got to top of Autosaved Data")
        Me.ButtonTopASD.UseVisualStyleBackColor = True
        '
        'ButtonAutosavedClear
        '
        Me.ButtonAutosavedClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonAutosavedClear.Location = New System.Drawing.Point(285, 230)
        Me.ButtonAutosavedClear.Name = "ButtonAutosavedClear"
        Me.ButtonAutosavedClear.Size = New System.Drawing.Size(100, 20)
        Me.ButtonAutosavedClear.TabIndex = 1
        Me.ButtonAutosavedClear.Text = "Clear Auto Saved"
        Me.ToolTip1.SetToolTip(Me.ButtonAutosavedClear, "Clear Current Auto Saved Data")
        Me.ButtonAutosavedClear.UseVisualStyleBackColor = True
        '
        'DataGridViewAutosaved
        '
        Me.DataGridViewAutosaved.AllowUserToAddRows = False
        Me.DataGridViewAutosaved.AllowUserToDeleteRows = False
        Me.DataGridViewAutosaved.AllowUserToResizeColumns = False
        Me.DataGridViewAutosaved.AllowUserToResizeRows = False
        Me.DataGridViewAutosaved.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewAutosaved.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewAutosaved.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewAutosaved.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.location_number, Me.DateTime, Me.Frequency, Me.modulation, Me.tone, Me.name_tag, Me.channel_number, Me.hit_count})
        Me.DataGridViewAutosaved.Location = New System.Drawing.Point(6, 19)
        Me.DataGridViewAutosaved.Name = "DataGridViewAutosaved"
        Me.DataGridViewAutosaved.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewAutosaved.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridViewAutosaved.Size = New System.Drawing.Size(668, 200)
        Me.DataGridViewAutosaved.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.DataGridViewAutosaved, "Double Click to Fast Tune to Frequency and Modulation")
        '
        'location_number
        '
        Me.location_number.HeaderText = "Location"
        Me.location_number.MinimumWidth = 50
        Me.location_number.Name = "location_number"
        Me.location_number.ReadOnly = True
        Me.location_number.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.location_number.ToolTipText = "Autosaved Location Number"
        '
        'DateTime
        '
        Me.DateTime.HeaderText = "Date & Time"
        Me.DateTime.MinimumWidth = 145
        Me.DateTime.Name = "DateTime"
        Me.DateTime.ReadOnly = True
        Me.DateTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DateTime.ToolTipText = "Date and Time of Entry"
        '
        'Frequency
        '
        Me.Frequency.HeaderText = "Frequency"
        Me.Frequency.MinimumWidth = 70
        Me.Frequency.Name = "Frequency"
        Me.Frequency.ReadOnly = True
        Me.Frequency.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Frequency.ToolTipText = "Frequency of Hit"
        '
        'modulation
        '
        Me.modulation.HeaderText = "Mod"
        Me.modulation.MinimumWidth = 35
        Me.modulation.Name = "modulation"
        Me.modulation.ReadOnly = True
        Me.modulation.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.modulation.ToolTipText = "Modulation of Hit"
        '
        'tone
        '
        Me.tone.HeaderText = "Tone"
        Me.tone.MinimumWidth = 45
        Me.tone.Name = "tone"
        Me.tone.ReadOnly = True
        Me.tone.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.tone.ToolTipText = "Tone of Hit"
        '
        'name_tag
        '
        Me.name_tag.HeaderText = "Name Tag"
        Me.name_tag.MinimumWidth = 150
        Me.name_tag.Name = "name_tag"
        Me.name_tag.ReadOnly = True
        Me.name_tag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.name_tag.ToolTipText = "Name Tag of Hit"
        '
        'channel_number
        '
        Me.channel_number.HeaderText = "Channel"
        Me.channel_number.MinimumWidth = 50
        Me.channel_number.Name = "channel_number"
        Me.channel_number.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.channel_number.ToolTipText = "Channel of Hit"
        '
        'hit_count
        '
        Me.hit_count.HeaderText = "Count"
        Me.hit_count.MinimumWidth = 45
        Me.hit_count.Name = "hit_count"
        Me.hit_count.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.hit_count.ToolTipText = "Hit Count"
        '
        'FormNotepad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 541)
        Me.Controls.Add(Me.GroupAutosave)
        Me.Controls.Add(Me.GroupBoxNotepad)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(720, 580)
        Me.Name = "FormNotepad"
        Me.Text = "Notepad Log and Autosaved Frequencies"
        Me.GroupBoxNotepad.ResumeLayout(False)
        Me.GroupBoxNotepad.PerformLayout()
        Me.GroupAutosave.ResumeLayout(False)
        Me.GroupAutosave.PerformLayout()
        CType(Me.DataGridViewAutosaved, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxNotepad As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxAutoLog As System.Windows.Forms.CheckBox
    Friend WithEvents butNotepadClear As System.Windows.Forms.Button
    Friend WithEvents butNotepadBot As System.Windows.Forms.Button
    Friend WithEvents butNotepadTop As System.Windows.Forms.Button
    Friend WithEvents txtNotepad As System.Windows.Forms.TextBox
    Friend WithEvents lblNotepadSize As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupAutosave As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewAutosaved As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBoxAutosave As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonAutosavedClear As System.Windows.Forms.Button
    Friend WithEvents ButtonBottomASD As System.Windows.Forms.Button
    Friend WithEvents ButtonTopASD As System.Windows.Forms.Button
    Friend WithEvents LabelAS As System.Windows.Forms.Label
    Friend WithEvents LabelAE As System.Windows.Forms.Label
    Friend WithEvents ButtonFreqLog As System.Windows.Forms.Button
    Friend WithEvents location_number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Frequency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents modulation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents name_tag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents channel_number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents hit_count As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
