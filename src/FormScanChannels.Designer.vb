<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormScanChannels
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
        Me.DataGridViewBank1 = New System.Windows.Forms.DataGridView()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonSelectAll = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonGoToBank1 = New System.Windows.Forms.Button()
        Me.ButtonGoToBank2 = New System.Windows.Forms.Button()
        Me.ButtonGotoBank3 = New System.Windows.Forms.Button()
        Me.ButtonGoToBank4 = New System.Windows.Forms.Button()
        Me.ButtonGotoBank5 = New System.Windows.Forms.Button()
        Me.ButtonGotoBank6 = New System.Windows.Forms.Button()
        Me.ButtonGotoBank7 = New System.Windows.Forms.Button()
        Me.ButtonGotoBank8 = New System.Windows.Forms.Button()
        Me.ButtonGotoBank9 = New System.Windows.Forms.Button()
        Me.ButtonGotoBank10 = New System.Windows.Forms.Button()
        Me.GroupChannelView = New System.Windows.Forms.GroupBox()
        Me.GroupBoxChannelSelect = New System.Windows.Forms.GroupBox()
        Me.LabelSelectCount = New System.Windows.Forms.Label()
        Me.TextBoxSelectCount = New System.Windows.Forms.TextBox()
        Me.ButtonSelectB10 = New System.Windows.Forms.Button()
        Me.ButtonSelectB8 = New System.Windows.Forms.Button()
        Me.ButtonSelectB9 = New System.Windows.Forms.Button()
        Me.ButtonSelectB7 = New System.Windows.Forms.Button()
        Me.ButtonSelectB6 = New System.Windows.Forms.Button()
        Me.ButtonSelectB5 = New System.Windows.Forms.Button()
        Me.ButtonSelectB4 = New System.Windows.Forms.Button()
        Me.ButtonSelectB3 = New System.Windows.Forms.Button()
        Me.ButtonSelectB2 = New System.Windows.Forms.Button()
        Me.ButtonSelectB1 = New System.Windows.Forms.Button()
        Me.ButtonSaveToFile = New System.Windows.Forms.Button()
        Me.ButtonCopy = New System.Windows.Forms.Button()
        Me.ButtonPaste = New System.Windows.Forms.Button()
        Me.ButtonMove = New System.Windows.Forms.Button()
        Me.GroupBoxFastTune = New System.Windows.Forms.GroupBox()
        Me.ButtonTune = New System.Windows.Forms.Button()
        Me.GroupBoxFind = New System.Windows.Forms.GroupBox()
        Me.ButtonFind = New System.Windows.Forms.Button()
        Me.ButtonStore = New System.Windows.Forms.Button()
        Me.GroupBoxStore = New System.Windows.Forms.GroupBox()
        Me.ButtomPBankAll = New System.Windows.Forms.Button()
        Me.ButtomPBank10 = New System.Windows.Forms.Button()
        Me.ButtomPBank9 = New System.Windows.Forms.Button()
        Me.ButtomPBank8 = New System.Windows.Forms.Button()
        Me.ButtomPBank7 = New System.Windows.Forms.Button()
        Me.ButtomPBank6 = New System.Windows.Forms.Button()
        Me.ButtomPBank5 = New System.Windows.Forms.Button()
        Me.ButtomPBank4 = New System.Windows.Forms.Button()
        Me.ButtomPBank3 = New System.Windows.Forms.Button()
        Me.ButtomPBank2 = New System.Windows.Forms.Button()
        Me.ButtomPBank1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonCtrlC = New System.Windows.Forms.Button()
        Me.ButtonCtrlV = New System.Windows.Forms.Button()
        Me.GroupBoxSelectFunctions = New System.Windows.Forms.GroupBox()
        Me.CheckBoxCSV = New System.Windows.Forms.CheckBox()
        Me.ButtonSortBank = New System.Windows.Forms.Button()
        Me.GroupBoxSortBank = New System.Windows.Forms.GroupBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.GroupBoxPrintBank = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDupFreq = New System.Windows.Forms.GroupBox()
        Me.CheckBoxDupFreqWarn = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bank_Name_Tag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name_Tag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frequency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modulation = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Tone = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.CDValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Delay = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Lockout = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Priority = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Delete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DataGridViewBank1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupChannelView.SuspendLayout()
        Me.GroupBoxChannelSelect.SuspendLayout()
        Me.GroupBoxFastTune.SuspendLayout()
        Me.GroupBoxFind.SuspendLayout()
        Me.GroupBoxStore.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxSelectFunctions.SuspendLayout()
        Me.GroupBoxSortBank.SuspendLayout()
        Me.GroupBoxPrintBank.SuspendLayout()
        Me.GroupBoxDupFreq.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewBank1
        '
        Me.DataGridViewBank1.AllowUserToAddRows = False
        Me.DataGridViewBank1.AllowUserToDeleteRows = False
        Me.DataGridViewBank1.AllowUserToResizeColumns = False
        Me.DataGridViewBank1.AllowUserToResizeRows = False
        Me.DataGridViewBank1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewBank1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewBank1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewBank1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bank, Me.Bank_Name_Tag, Me.Channel, Me.Name_Tag, Me.Frequency, Me.Modulation, Me.Tone, Me.CDValue, Me.Delay, Me.Lockout, Me.Priority, Me.Delete})
        Me.DataGridViewBank1.Location = New System.Drawing.Point(18, 82)
        Me.DataGridViewBank1.Name = "DataGridViewBank1"
        Me.DataGridViewBank1.RowHeadersWidth = 20
        Me.DataGridViewBank1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewBank1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridViewBank1.Size = New System.Drawing.Size(875, 590)
        Me.DataGridViewBank1.TabIndex = 0
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDelete.Location = New System.Drawing.Point(12, 19)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(80, 23)
        Me.ButtonDelete.TabIndex = 1
        Me.ButtonDelete.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.ButtonDelete, "Delete Selected Channels")
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonSelectAll
        '
        Me.ButtonSelectAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectAll.Location = New System.Drawing.Point(12, 20)
        Me.ButtonSelectAll.Name = "ButtonSelectAll"
        Me.ButtonSelectAll.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectAll.TabIndex = 2
        Me.ButtonSelectAll.Text = "Select All"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectAll, "Select/Deslect All Channels")
        Me.ButtonSelectAll.UseVisualStyleBackColor = True
        '
        'ButtonGoToBank1
        '
        Me.ButtonGoToBank1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGoToBank1.Location = New System.Drawing.Point(10, 20)
        Me.ButtonGoToBank1.Name = "ButtonGoToBank1"
        Me.ButtonGoToBank1.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGoToBank1.TabIndex = 3
        Me.ButtonGoToBank1.Text = "Bank 1"
        Me.ToolTip1.SetToolTip(Me.ButtonGoToBank1, "Goto Bank 1")
        Me.ButtonGoToBank1.UseVisualStyleBackColor = True
        '
        'ButtonGoToBank2
        '
        Me.ButtonGoToBank2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGoToBank2.Location = New System.Drawing.Point(80, 20)
        Me.ButtonGoToBank2.Name = "ButtonGoToBank2"
        Me.ButtonGoToBank2.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGoToBank2.TabIndex = 4
        Me.ButtonGoToBank2.Text = "Bank 2"
        Me.ToolTip1.SetToolTip(Me.ButtonGoToBank2, "Goto Bank 2")
        Me.ButtonGoToBank2.UseVisualStyleBackColor = True
        '
        'ButtonGotoBank3
        '
        Me.ButtonGotoBank3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGotoBank3.Location = New System.Drawing.Point(150, 20)
        Me.ButtonGotoBank3.Name = "ButtonGotoBank3"
        Me.ButtonGotoBank3.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGotoBank3.TabIndex = 5
        Me.ButtonGotoBank3.Text = "Bank 3"
        Me.ToolTip1.SetToolTip(Me.ButtonGotoBank3, "Goto Bank 3")
        Me.ButtonGotoBank3.UseVisualStyleBackColor = True
        '
        'ButtonGoToBank4
        '
        Me.ButtonGoToBank4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGoToBank4.Location = New System.Drawing.Point(220, 20)
        Me.ButtonGoToBank4.Name = "ButtonGoToBank4"
        Me.ButtonGoToBank4.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGoToBank4.TabIndex = 6
        Me.ButtonGoToBank4.Text = "Bank 4"
        Me.ToolTip1.SetToolTip(Me.ButtonGoToBank4, "Goto Bank 4")
        Me.ButtonGoToBank4.UseVisualStyleBackColor = True
        '
        'ButtonGotoBank5
        '
        Me.ButtonGotoBank5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGotoBank5.Location = New System.Drawing.Point(290, 20)
        Me.ButtonGotoBank5.Name = "ButtonGotoBank5"
        Me.ButtonGotoBank5.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGotoBank5.TabIndex = 7
        Me.ButtonGotoBank5.Text = "Bank 5"
        Me.ToolTip1.SetToolTip(Me.ButtonGotoBank5, "Goto Bank 5")
        Me.ButtonGotoBank5.UseVisualStyleBackColor = True
        '
        'ButtonGotoBank6
        '
        Me.ButtonGotoBank6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGotoBank6.Location = New System.Drawing.Point(360, 20)
        Me.ButtonGotoBank6.Name = "ButtonGotoBank6"
        Me.ButtonGotoBank6.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGotoBank6.TabIndex = 8
        Me.ButtonGotoBank6.Text = "Bank 6"
        Me.ToolTip1.SetToolTip(Me.ButtonGotoBank6, "Goto Bank 6")
        Me.ButtonGotoBank6.UseVisualStyleBackColor = True
        '
        'ButtonGotoBank7
        '
        Me.ButtonGotoBank7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGotoBank7.Location = New System.Drawing.Point(430, 20)
        Me.ButtonGotoBank7.Name = "ButtonGotoBank7"
        Me.ButtonGotoBank7.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGotoBank7.TabIndex = 9
        Me.ButtonGotoBank7.Text = "Bank 7"
        Me.ToolTip1.SetToolTip(Me.ButtonGotoBank7, "Goto Bank 7")
        Me.ButtonGotoBank7.UseVisualStyleBackColor = True
        '
        'ButtonGotoBank8
        '
        Me.ButtonGotoBank8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGotoBank8.Location = New System.Drawing.Point(500, 20)
        Me.ButtonGotoBank8.Name = "ButtonGotoBank8"
        Me.ButtonGotoBank8.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGotoBank8.TabIndex = 10
        Me.ButtonGotoBank8.Text = "Bank 8"
        Me.ToolTip1.SetToolTip(Me.ButtonGotoBank8, "Goto Bank 8")
        Me.ButtonGotoBank8.UseVisualStyleBackColor = True
        '
        'ButtonGotoBank9
        '
        Me.ButtonGotoBank9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGotoBank9.Location = New System.Drawing.Point(570, 20)
        Me.ButtonGotoBank9.Name = "ButtonGotoBank9"
        Me.ButtonGotoBank9.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGotoBank9.TabIndex = 11
        Me.ButtonGotoBank9.Text = "Bank 9"
        Me.ToolTip1.SetToolTip(Me.ButtonGotoBank9, "Goto Bank 9")
        Me.ButtonGotoBank9.UseVisualStyleBackColor = True
        '
        'ButtonGotoBank10
        '
        Me.ButtonGotoBank10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGotoBank10.Location = New System.Drawing.Point(640, 20)
        Me.ButtonGotoBank10.Name = "ButtonGotoBank10"
        Me.ButtonGotoBank10.Size = New System.Drawing.Size(60, 20)
        Me.ButtonGotoBank10.TabIndex = 12
        Me.ButtonGotoBank10.Text = "Bank 10"
        Me.ToolTip1.SetToolTip(Me.ButtonGotoBank10, "Goto Bank 10")
        Me.ButtonGotoBank10.UseVisualStyleBackColor = True
        '
        'GroupChannelView
        '
        Me.GroupChannelView.Controls.Add(Me.ButtonGoToBank1)
        Me.GroupChannelView.Controls.Add(Me.ButtonGoToBank2)
        Me.GroupChannelView.Controls.Add(Me.ButtonGotoBank10)
        Me.GroupChannelView.Controls.Add(Me.ButtonGotoBank3)
        Me.GroupChannelView.Controls.Add(Me.ButtonGotoBank9)
        Me.GroupChannelView.Controls.Add(Me.ButtonGoToBank4)
        Me.GroupChannelView.Controls.Add(Me.ButtonGotoBank8)
        Me.GroupChannelView.Controls.Add(Me.ButtonGotoBank5)
        Me.GroupChannelView.Controls.Add(Me.ButtonGotoBank7)
        Me.GroupChannelView.Controls.Add(Me.ButtonGotoBank6)
        Me.GroupChannelView.Location = New System.Drawing.Point(12, 12)
        Me.GroupChannelView.Name = "GroupChannelView"
        Me.GroupChannelView.Size = New System.Drawing.Size(706, 50)
        Me.GroupChannelView.TabIndex = 14
        Me.GroupChannelView.TabStop = False
        Me.GroupChannelView.Text = "Bank View Controls"
        Me.ToolTip1.SetToolTip(Me.GroupChannelView, "Select Bank To View / Goto")
        '
        'GroupBoxChannelSelect
        '
        Me.GroupBoxChannelSelect.Controls.Add(Me.LabelSelectCount)
        Me.GroupBoxChannelSelect.Controls.Add(Me.TextBoxSelectCount)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB10)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB8)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB9)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB7)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB6)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB5)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB4)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB3)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB2)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectB1)
        Me.GroupBoxChannelSelect.Controls.Add(Me.ButtonSelectAll)
        Me.GroupBoxChannelSelect.Location = New System.Drawing.Point(893, 12)
        Me.GroupBoxChannelSelect.Name = "GroupBoxChannelSelect"
        Me.GroupBoxChannelSelect.Size = New System.Drawing.Size(102, 355)
        Me.GroupBoxChannelSelect.TabIndex = 13
        Me.GroupBoxChannelSelect.TabStop = False
        Me.GroupBoxChannelSelect.Text = "Channel Select"
        Me.ToolTip1.SetToolTip(Me.GroupBoxChannelSelect, "Channel Select Controls")
        '
        'LabelSelectCount
        '
        Me.LabelSelectCount.AutoSize = True
        Me.LabelSelectCount.Location = New System.Drawing.Point(9, 302)
        Me.LabelSelectCount.Name = "LabelSelectCount"
        Me.LabelSelectCount.Size = New System.Drawing.Size(68, 13)
        Me.LabelSelectCount.TabIndex = 17
        Me.LabelSelectCount.Text = "Select Count"
        Me.ToolTip1.SetToolTip(Me.LabelSelectCount, "Channels Selected Counter")
        '
        'TextBoxSelectCount
        '
        Me.TextBoxSelectCount.Location = New System.Drawing.Point(12, 318)
        Me.TextBoxSelectCount.Name = "TextBoxSelectCount"
        Me.TextBoxSelectCount.ReadOnly = True
        Me.TextBoxSelectCount.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxSelectCount.TabIndex = 16
        Me.TextBoxSelectCount.Text = "0"
        Me.ToolTip1.SetToolTip(Me.TextBoxSelectCount, "Number of Selected Channels")
        '
        'ButtonSelectB10
        '
        Me.ButtonSelectB10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB10.Location = New System.Drawing.Point(12, 270)
        Me.ButtonSelectB10.Name = "ButtonSelectB10"
        Me.ButtonSelectB10.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB10.TabIndex = 15
        Me.ButtonSelectB10.Text = "Select B10"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB10, "Select/Deslect All Bank 10")
        Me.ButtonSelectB10.UseVisualStyleBackColor = True
        '
        'ButtonSelectB8
        '
        Me.ButtonSelectB8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB8.Location = New System.Drawing.Point(12, 220)
        Me.ButtonSelectB8.Name = "ButtonSelectB8"
        Me.ButtonSelectB8.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB8.TabIndex = 10
        Me.ButtonSelectB8.Text = "Select B8"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB8, "Select/Deslect All Bank 8")
        Me.ButtonSelectB8.UseVisualStyleBackColor = True
        '
        'ButtonSelectB9
        '
        Me.ButtonSelectB9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB9.Location = New System.Drawing.Point(12, 245)
        Me.ButtonSelectB9.Name = "ButtonSelectB9"
        Me.ButtonSelectB9.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB9.TabIndex = 14
        Me.ButtonSelectB9.Text = "Select B9"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB9, "Select/Deslect All Bank 9")
        Me.ButtonSelectB9.UseVisualStyleBackColor = True
        '
        'ButtonSelectB7
        '
        Me.ButtonSelectB7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB7.Location = New System.Drawing.Point(12, 195)
        Me.ButtonSelectB7.Name = "ButtonSelectB7"
        Me.ButtonSelectB7.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB7.TabIndex = 9
        Me.ButtonSelectB7.Text = "Select B7"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB7, "Select/Deslect All Bank 7")
        Me.ButtonSelectB7.UseVisualStyleBackColor = True
        '
        'ButtonSelectB6
        '
        Me.ButtonSelectB6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB6.Location = New System.Drawing.Point(12, 170)
        Me.ButtonSelectB6.Name = "ButtonSelectB6"
        Me.ButtonSelectB6.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB6.TabIndex = 8
        Me.ButtonSelectB6.Text = "Select B6"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB6, "Select/Deslect All Bank 6")
        Me.ButtonSelectB6.UseVisualStyleBackColor = True
        '
        'ButtonSelectB5
        '
        Me.ButtonSelectB5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB5.Location = New System.Drawing.Point(12, 145)
        Me.ButtonSelectB5.Name = "ButtonSelectB5"
        Me.ButtonSelectB5.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB5.TabIndex = 7
        Me.ButtonSelectB5.Text = "Select B5"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB5, "Select/Deslect All Bank 5")
        Me.ButtonSelectB5.UseVisualStyleBackColor = True
        '
        'ButtonSelectB4
        '
        Me.ButtonSelectB4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB4.Location = New System.Drawing.Point(12, 120)
        Me.ButtonSelectB4.Name = "ButtonSelectB4"
        Me.ButtonSelectB4.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB4.TabIndex = 6
        Me.ButtonSelectB4.Text = "Select B4"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB4, "Select/Deslect All Bank 4")
        Me.ButtonSelectB4.UseVisualStyleBackColor = True
        '
        'ButtonSelectB3
        '
        Me.ButtonSelectB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB3.Location = New System.Drawing.Point(12, 95)
        Me.ButtonSelectB3.Name = "ButtonSelectB3"
        Me.ButtonSelectB3.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB3.TabIndex = 5
        Me.ButtonSelectB3.Text = "Select B3"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB3, "Select/Deslect All Bank 3")
        Me.ButtonSelectB3.UseVisualStyleBackColor = True
        '
        'ButtonSelectB2
        '
        Me.ButtonSelectB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB2.Location = New System.Drawing.Point(12, 70)
        Me.ButtonSelectB2.Name = "ButtonSelectB2"
        Me.ButtonSelectB2.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB2.TabIndex = 4
        Me.ButtonSelectB2.Text = "Select B2"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB2, "Select/Deslect All Bank 2")
        Me.ButtonSelectB2.UseVisualStyleBackColor = True
        '
        'ButtonSelectB1
        '
        Me.ButtonSelectB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectB1.Location = New System.Drawing.Point(12, 45)
        Me.ButtonSelectB1.Name = "ButtonSelectB1"
        Me.ButtonSelectB1.Size = New System.Drawing.Size(80, 20)
        Me.ButtonSelectB1.TabIndex = 3
        Me.ButtonSelectB1.Text = "Select B1"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectB1, "Select/Deslect All Bank 1")
        Me.ButtonSelectB1.UseVisualStyleBackColor = True
        '
        'ButtonSaveToFile
        '
        Me.ButtonSaveToFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSaveToFile.Location = New System.Drawing.Point(12, 48)
        Me.ButtonSaveToFile.Name = "ButtonSaveToFile"
        Me.ButtonSaveToFile.Size = New System.Drawing.Size(80, 23)
        Me.ButtonSaveToFile.TabIndex = 2
        Me.ButtonSaveToFile.Text = "Save To File"
        Me.ToolTip1.SetToolTip(Me.ButtonSaveToFile, "Save Selected Channels to File")
        Me.ButtonSaveToFile.UseVisualStyleBackColor = True
        '
        'ButtonCopy
        '
        Me.ButtonCopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonCopy.Location = New System.Drawing.Point(12, 103)
        Me.ButtonCopy.Name = "ButtonCopy"
        Me.ButtonCopy.Size = New System.Drawing.Size(80, 23)
        Me.ButtonCopy.TabIndex = 3
        Me.ButtonCopy.Text = "Copy/Move"
        Me.ToolTip1.SetToolTip(Me.ButtonCopy, "Copy / Move Selected Channels")
        Me.ButtonCopy.UseVisualStyleBackColor = True
        '
        'ButtonPaste
        '
        Me.ButtonPaste.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPaste.Location = New System.Drawing.Point(12, 132)
        Me.ButtonPaste.Name = "ButtonPaste"
        Me.ButtonPaste.Size = New System.Drawing.Size(80, 23)
        Me.ButtonPaste.TabIndex = 4
        Me.ButtonPaste.Text = "Paste"
        Me.ToolTip1.SetToolTip(Me.ButtonPaste, "Paste Copied Channels")
        Me.ButtonPaste.UseVisualStyleBackColor = True
        '
        'ButtonMove
        '
        Me.ButtonMove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonMove.Location = New System.Drawing.Point(12, 161)
        Me.ButtonMove.Name = "ButtonMove"
        Me.ButtonMove.Size = New System.Drawing.Size(80, 23)
        Me.ButtonMove.TabIndex = 5
        Me.ButtonMove.Text = "Move"
        Me.ToolTip1.SetToolTip(Me.ButtonMove, "Move Copied Channels")
        Me.ButtonMove.UseVisualStyleBackColor = True
        '
        'GroupBoxFastTune
        '
        Me.GroupBoxFastTune.Controls.Add(Me.ButtonTune)
        Me.GroupBoxFastTune.Location = New System.Drawing.Point(732, 12)
        Me.GroupBoxFastTune.Name = "GroupBoxFastTune"
        Me.GroupBoxFastTune.Size = New System.Drawing.Size(71, 50)
        Me.GroupBoxFastTune.TabIndex = 19
        Me.GroupBoxFastTune.TabStop = False
        Me.GroupBoxFastTune.Text = "Fast Tune"
        Me.ToolTip1.SetToolTip(Me.GroupBoxFastTune, "Fast Tune an Hold")
        '
        'ButtonTune
        '
        Me.ButtonTune.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonTune.Location = New System.Drawing.Point(6, 19)
        Me.ButtonTune.Name = "ButtonTune"
        Me.ButtonTune.Size = New System.Drawing.Size(60, 20)
        Me.ButtonTune.TabIndex = 18
        Me.ButtonTune.Text = "Tune"
        Me.ToolTip1.SetToolTip(Me.ButtonTune, "Fast Tune & Hold")
        Me.ButtonTune.UseVisualStyleBackColor = True
        '
        'GroupBoxFind
        '
        Me.GroupBoxFind.Controls.Add(Me.ButtonFind)
        Me.GroupBoxFind.Location = New System.Drawing.Point(818, 12)
        Me.GroupBoxFind.Name = "GroupBoxFind"
        Me.GroupBoxFind.Size = New System.Drawing.Size(69, 50)
        Me.GroupBoxFind.TabIndex = 17
        Me.GroupBoxFind.TabStop = False
        Me.GroupBoxFind.Text = "Find"
        Me.ToolTip1.SetToolTip(Me.GroupBoxFind, "Find")
        '
        'ButtonFind
        '
        Me.ButtonFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonFind.Location = New System.Drawing.Point(6, 20)
        Me.ButtonFind.Name = "ButtonFind"
        Me.ButtonFind.Size = New System.Drawing.Size(60, 20)
        Me.ButtonFind.TabIndex = 0
        Me.ButtonFind.Text = "Find"
        Me.ToolTip1.SetToolTip(Me.ButtonFind, "Find")
        Me.ButtonFind.UseVisualStyleBackColor = True
        '
        'ButtonStore
        '
        Me.ButtonStore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonStore.Location = New System.Drawing.Point(12, 19)
        Me.ButtonStore.Name = "ButtonStore"
        Me.ButtonStore.Size = New System.Drawing.Size(80, 23)
        Me.ButtonStore.TabIndex = 6
        Me.ButtonStore.Text = "STORE"
        Me.ToolTip1.SetToolTip(Me.ButtonStore, "Store Frequency and Modualation in selected channel")
        Me.ButtonStore.UseVisualStyleBackColor = True
        '
        'GroupBoxStore
        '
        Me.GroupBoxStore.Controls.Add(Me.ButtonStore)
        Me.GroupBoxStore.Location = New System.Drawing.Point(893, 569)
        Me.GroupBoxStore.Name = "GroupBoxStore"
        Me.GroupBoxStore.Size = New System.Drawing.Size(102, 50)
        Me.GroupBoxStore.TabIndex = 20
        Me.GroupBoxStore.TabStop = False
        Me.GroupBoxStore.Text = "Store"
        Me.ToolTip1.SetToolTip(Me.GroupBoxStore, "Store Frequency and Modualation in selected channel")
        '
        'ButtomPBankAll
        '
        Me.ButtomPBankAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBankAll.Location = New System.Drawing.Point(710, 20)
        Me.ButtomPBankAll.Name = "ButtomPBankAll"
        Me.ButtomPBankAll.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBankAll.TabIndex = 10
        Me.ButtomPBankAll.Text = "All Banks"
        Me.ToolTip1.SetToolTip(Me.ButtomPBankAll, "Print ALL Channels")
        Me.ButtomPBankAll.UseVisualStyleBackColor = True
        '
        'ButtomPBank10
        '
        Me.ButtomPBank10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank10.Location = New System.Drawing.Point(640, 20)
        Me.ButtomPBank10.Name = "ButtomPBank10"
        Me.ButtomPBank10.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank10.TabIndex = 9
        Me.ButtomPBank10.Text = "Bank 10"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank10, "Print Bank 10 Channels")
        Me.ButtomPBank10.UseVisualStyleBackColor = True
        '
        'ButtomPBank9
        '
        Me.ButtomPBank9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank9.Location = New System.Drawing.Point(570, 20)
        Me.ButtomPBank9.Name = "ButtomPBank9"
        Me.ButtomPBank9.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank9.TabIndex = 8
        Me.ButtomPBank9.Text = "Bank 9"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank9, "Print Bank 9 Channels")
        Me.ButtomPBank9.UseVisualStyleBackColor = True
        '
        'ButtomPBank8
        '
        Me.ButtomPBank8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank8.Location = New System.Drawing.Point(500, 20)
        Me.ButtomPBank8.Name = "ButtomPBank8"
        Me.ButtomPBank8.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank8.TabIndex = 7
        Me.ButtomPBank8.Text = "Bank 8"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank8, "Print Bank 8 Channels")
        Me.ButtomPBank8.UseVisualStyleBackColor = True
        '
        'ButtomPBank7
        '
        Me.ButtomPBank7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank7.Location = New System.Drawing.Point(430, 20)
        Me.ButtomPBank7.Name = "ButtomPBank7"
        Me.ButtomPBank7.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank7.TabIndex = 6
        Me.ButtomPBank7.Text = "Bank 7"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank7, "Print Bank 7 Channels")
        Me.ButtomPBank7.UseVisualStyleBackColor = True
        '
        'ButtomPBank6
        '
        Me.ButtomPBank6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank6.Location = New System.Drawing.Point(360, 20)
        Me.ButtomPBank6.Name = "ButtomPBank6"
        Me.ButtomPBank6.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank6.TabIndex = 5
        Me.ButtomPBank6.Text = "Bank6"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank6, "Print Bank 6 Channels")
        Me.ButtomPBank6.UseVisualStyleBackColor = True
        '
        'ButtomPBank5
        '
        Me.ButtomPBank5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank5.Location = New System.Drawing.Point(290, 20)
        Me.ButtomPBank5.Name = "ButtomPBank5"
        Me.ButtomPBank5.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank5.TabIndex = 4
        Me.ButtomPBank5.Text = "Bank5"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank5, "Print Bank 5 Channels")
        Me.ButtomPBank5.UseVisualStyleBackColor = True
        '
        'ButtomPBank4
        '
        Me.ButtomPBank4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank4.Location = New System.Drawing.Point(220, 20)
        Me.ButtomPBank4.Name = "ButtomPBank4"
        Me.ButtomPBank4.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank4.TabIndex = 3
        Me.ButtomPBank4.Text = "Bank4"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank4, "Print Bank 4 Channels")
        Me.ButtomPBank4.UseVisualStyleBackColor = True
        '
        'ButtomPBank3
        '
        Me.ButtomPBank3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank3.Location = New System.Drawing.Point(150, 20)
        Me.ButtomPBank3.Name = "ButtomPBank3"
        Me.ButtomPBank3.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank3.TabIndex = 2
        Me.ButtomPBank3.Text = "Bank3"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank3, "Print Bank 3 Channels")
        Me.ButtomPBank3.UseVisualStyleBackColor = True
        '
        'ButtomPBank2
        '
        Me.ButtomPBank2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank2.Location = New System.Drawing.Point(80, 20)
        Me.ButtomPBank2.Name = "ButtomPBank2"
        Me.ButtomPBank2.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank2.TabIndex = 1
        Me.ButtomPBank2.Text = "Bank2"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank2, "Print Bank 2 Channels")
        Me.ButtomPBank2.UseVisualStyleBackColor = True
        '
        'ButtomPBank1
        '
        Me.ButtomPBank1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtomPBank1.Location = New System.Drawing.Point(10, 20)
        Me.ButtomPBank1.Name = "ButtomPBank1"
        Me.ButtomPBank1.Size = New System.Drawing.Size(60, 20)
        Me.ButtomPBank1.TabIndex = 0
        Me.ButtomPBank1.Text = "Bank1"
        Me.ToolTip1.SetToolTip(Me.ButtomPBank1, "Print Bank 1 Channels")
        Me.ButtomPBank1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonCtrlC)
        Me.GroupBox1.Controls.Add(Me.ButtonCtrlV)
        Me.GroupBox1.Location = New System.Drawing.Point(893, 669)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(102, 50)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cell Copy/Paste"
        Me.ToolTip1.SetToolTip(Me.GroupBox1, "Cell Copy (Ctrl-C) and Paste(Crtl-V) Controls")
        '
        'ButtonCtrlC
        '
        Me.ButtonCtrlC.Location = New System.Drawing.Point(12, 19)
        Me.ButtonCtrlC.Name = "ButtonCtrlC"
        Me.ButtonCtrlC.Size = New System.Drawing.Size(40, 20)
        Me.ButtonCtrlC.TabIndex = 24
        Me.ButtonCtrlC.Text = "Copy"
        Me.ToolTip1.SetToolTip(Me.ButtonCtrlC, "Cell Copy (Ctrl-C)")
        Me.ButtonCtrlC.UseVisualStyleBackColor = True
        '
        'ButtonCtrlV
        '
        Me.ButtonCtrlV.Location = New System.Drawing.Point(52, 19)
        Me.ButtonCtrlV.Name = "ButtonCtrlV"
        Me.ButtonCtrlV.Size = New System.Drawing.Size(40, 20)
        Me.ButtonCtrlV.TabIndex = 25
        Me.ButtonCtrlV.Text = "Paste"
        Me.ToolTip1.SetToolTip(Me.ButtonCtrlV, "Cell Paste(Crtl-V)")
        Me.ButtonCtrlV.UseVisualStyleBackColor = True
        '
        'GroupBoxSelectFunctions
        '
        Me.GroupBoxSelectFunctions.Controls.Add(Me.CheckBoxCSV)
        Me.GroupBoxSelectFunctions.Controls.Add(Me.ButtonMove)
        Me.GroupBoxSelectFunctions.Controls.Add(Me.ButtonPaste)
        Me.GroupBoxSelectFunctions.Controls.Add(Me.ButtonCopy)
        Me.GroupBoxSelectFunctions.Controls.Add(Me.ButtonSaveToFile)
        Me.GroupBoxSelectFunctions.Controls.Add(Me.ButtonDelete)
        Me.GroupBoxSelectFunctions.Location = New System.Drawing.Point(893, 373)
        Me.GroupBoxSelectFunctions.Name = "GroupBoxSelectFunctions"
        Me.GroupBoxSelectFunctions.Size = New System.Drawing.Size(102, 190)
        Me.GroupBoxSelectFunctions.TabIndex = 15
        Me.GroupBoxSelectFunctions.TabStop = False
        Me.GroupBoxSelectFunctions.Text = "Select Function"
        Me.ToolTip1.SetToolTip(Me.GroupBoxSelectFunctions, "Function Select Controls")
        '
        'CheckBoxCSV
        '
        Me.CheckBoxCSV.AutoSize = True
        Me.CheckBoxCSV.Location = New System.Drawing.Point(12, 78)
        Me.CheckBoxCSV.Name = "CheckBoxCSV"
        Me.CheckBoxCSV.Size = New System.Drawing.Size(82, 17)
        Me.CheckBoxCSV.TabIndex = 6
        Me.CheckBoxCSV.Text = "Format CSV"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSV, "Save as  CSV File")
        Me.CheckBoxCSV.UseVisualStyleBackColor = True
        '
        'ButtonSortBank
        '
        Me.ButtonSortBank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSortBank.Location = New System.Drawing.Point(8, 19)
        Me.ButtonSortBank.Name = "ButtonSortBank"
        Me.ButtonSortBank.Size = New System.Drawing.Size(76, 20)
        Me.ButtonSortBank.TabIndex = 27
        Me.ButtonSortBank.Text = "Sort A Bank"
        Me.ToolTip1.SetToolTip(Me.ButtonSortBank, "Sort A Bank")
        Me.ButtonSortBank.UseVisualStyleBackColor = True
        '
        'GroupBoxSortBank
        '
        Me.GroupBoxSortBank.Controls.Add(Me.ButtonSortBank)
        Me.GroupBoxSortBank.Location = New System.Drawing.Point(798, 669)
        Me.GroupBoxSortBank.Name = "GroupBoxSortBank"
        Me.GroupBoxSortBank.Size = New System.Drawing.Size(90, 50)
        Me.GroupBoxSortBank.TabIndex = 28
        Me.GroupBoxSortBank.TabStop = False
        Me.GroupBoxSortBank.Text = "Bank Sort"
        Me.ToolTip1.SetToolTip(Me.GroupBoxSortBank, "Bank Sort Control")
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'GroupBoxPrintBank
        '
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBankAll)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank10)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank9)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank8)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank7)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank6)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank5)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank4)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank3)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank2)
        Me.GroupBoxPrintBank.Controls.Add(Me.ButtomPBank1)
        Me.GroupBoxPrintBank.Location = New System.Drawing.Point(12, 669)
        Me.GroupBoxPrintBank.Name = "GroupBoxPrintBank"
        Me.GroupBoxPrintBank.Size = New System.Drawing.Size(780, 50)
        Me.GroupBoxPrintBank.TabIndex = 22
        Me.GroupBoxPrintBank.TabStop = False
        Me.GroupBoxPrintBank.Text = "Bank Print Controls"
        '
        'GroupBoxDupFreq
        '
        Me.GroupBoxDupFreq.Controls.Add(Me.CheckBoxDupFreqWarn)
        Me.GroupBoxDupFreq.Location = New System.Drawing.Point(893, 625)
        Me.GroupBoxDupFreq.Name = "GroupBoxDupFreq"
        Me.GroupBoxDupFreq.Size = New System.Drawing.Size(102, 38)
        Me.GroupBoxDupFreq.TabIndex = 23
        Me.GroupBoxDupFreq.TabStop = False
        Me.GroupBoxDupFreq.Text = "Duplicate Freq."
        '
        'CheckBoxDupFreqWarn
        '
        Me.CheckBoxDupFreqWarn.AutoSize = True
        Me.CheckBoxDupFreqWarn.Location = New System.Drawing.Point(12, 15)
        Me.CheckBoxDupFreqWarn.Name = "CheckBoxDupFreqWarn"
        Me.CheckBoxDupFreqWarn.Size = New System.Drawing.Size(83, 17)
        Me.CheckBoxDupFreqWarn.TabIndex = 0
        Me.CheckBoxDupFreqWarn.Text = "Warning On"
        Me.CheckBoxDupFreqWarn.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(111, 70)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem1.Text = "Copy"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem2.Text = "Paste"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem3.Text = "Cancel"
        '
        'Bank
        '
        Me.Bank.HeaderText = "Bank"
        Me.Bank.MinimumWidth = 42
        Me.Bank.Name = "Bank"
        Me.Bank.ReadOnly = True
        Me.Bank.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Bank.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Bank_Name_Tag
        '
        Me.Bank_Name_Tag.HeaderText = "Bank Name Tag"
        Me.Bank_Name_Tag.MinimumWidth = 125
        Me.Bank_Name_Tag.Name = "Bank_Name_Tag"
        Me.Bank_Name_Tag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Bank_Name_Tag.ToolTipText = "Bank Name Tag"
        '
        'Channel
        '
        Me.Channel.HeaderText = "Channel"
        Me.Channel.MinimumWidth = 50
        Me.Channel.Name = "Channel"
        Me.Channel.ReadOnly = True
        Me.Channel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Channel.ToolTipText = "Channel Number"
        '
        'Name_Tag
        '
        Me.Name_Tag.HeaderText = "Channel Name Tag"
        Me.Name_Tag.MinimumWidth = 125
        Me.Name_Tag.Name = "Name_Tag"
        Me.Name_Tag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Name_Tag.ToolTipText = "Channel Name Tag - 16 chars max"
        '
        'Frequency
        '
        Me.Frequency.HeaderText = "Frequency"
        Me.Frequency.MinimumWidth = 65
        Me.Frequency.Name = "Frequency"
        Me.Frequency.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Frequency.ToolTipText = "Channel Frequency - 25Mhz min - 960MHz max"
        '
        'Modulation
        '
        Me.Modulation.HeaderText = "Modulation"
        Me.Modulation.Items.AddRange(New Object() {"AUTO", "AM", "FM", "NFM"})
        Me.Modulation.MinimumWidth = 65
        Me.Modulation.Name = "Modulation"
        Me.Modulation.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Modulation.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Modulation.ToolTipText = "Channel Modulation Setting - AM, FM, AUTO"
        '
        'Tone
        '
        Me.Tone.HeaderText = "CTCSS/DCS"
        Me.Tone.Items.AddRange(New Object() {"NONE", "SEARCH", "DCS", "CTCSS", "NO TONE"})
        Me.Tone.MinimumWidth = 75
        Me.Tone.Name = "Tone"
        Me.Tone.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Tone.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Tone.ToolTipText = "Channel CTCSS/DCS Setting"
        '
        'CDValue
        '
        Me.CDValue.HeaderText = "C/D Value"
        Me.CDValue.MinimumWidth = 45
        Me.CDValue.Name = "CDValue"
        Me.CDValue.ReadOnly = True
        Me.CDValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CDValue.ToolTipText = "Channel CTCSS Freq. / DCS Code Value Setting"
        '
        'Delay
        '
        Me.Delay.HeaderText = "Delay"
        Me.Delay.Items.AddRange(New Object() {"-10", "-5", "0", "1", "2", "3", "4", "5"})
        Me.Delay.MinimumWidth = 45
        Me.Delay.Name = "Delay"
        Me.Delay.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Delay.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Delay.ToolTipText = "Channel Delay Setting"
        '
        'Lockout
        '
        Me.Lockout.HeaderText = "Lockout"
        Me.Lockout.Items.AddRange(New Object() {"UNLOCKED", "LOCKED"})
        Me.Lockout.MinimumWidth = 100
        Me.Lockout.Name = "Lockout"
        Me.Lockout.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lockout.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Lockout.ToolTipText = "Channel Lockout Setting"
        '
        'Priority
        '
        Me.Priority.HeaderText = "Priority"
        Me.Priority.Items.AddRange(New Object() {"OFF", "ON"})
        Me.Priority.MinimumWidth = 50
        Me.Priority.Name = "Priority"
        Me.Priority.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Priority.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Priority.ToolTipText = "Channel Priority Setting"
        '
        'Delete
        '
        Me.Delete.HeaderText = "Select"
        Me.Delete.MinimumWidth = 40
        Me.Delete.Name = "Delete"
        Me.Delete.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Delete.ToolTipText = "Select Channel"
        '
        'FormScanChannels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1005, 724)
        Me.Controls.Add(Me.GroupBoxSortBank)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxDupFreq)
        Me.Controls.Add(Me.GroupBoxPrintBank)
        Me.Controls.Add(Me.GroupBoxStore)
        Me.Controls.Add(Me.GroupBoxFastTune)
        Me.Controls.Add(Me.GroupBoxFind)
        Me.Controls.Add(Me.GroupBoxSelectFunctions)
        Me.Controls.Add(Me.GroupChannelView)
        Me.Controls.Add(Me.GroupBoxChannelSelect)
        Me.Controls.Add(Me.DataGridViewBank1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FormScanChannels"
        Me.Text = "Scan Channels"
        CType(Me.DataGridViewBank1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupChannelView.ResumeLayout(False)
        Me.GroupBoxChannelSelect.ResumeLayout(False)
        Me.GroupBoxChannelSelect.PerformLayout()
        Me.GroupBoxFastTune.ResumeLayout(False)
        Me.GroupBoxFind.ResumeLayout(False)
        Me.GroupBoxStore.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBoxSelectFunctions.ResumeLayout(False)
        Me.GroupBoxSelectFunctions.PerformLayout()
        Me.GroupBoxSortBank.ResumeLayout(False)
        Me.GroupBoxPrintBank.ResumeLayout(False)
        Me.GroupBoxDupFreq.ResumeLayout(False)
        Me.GroupBoxDupFreq.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewBank1 As DataGridView
    Friend WithEvents ButtonDelete As Button
    Friend WithEvents ButtonSelectAll As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ButtonGoToBank1 As Button
    Friend WithEvents ButtonGoToBank2 As Button
    Friend WithEvents ButtonGotoBank3 As Button
    Friend WithEvents ButtonGoToBank4 As Button
    Friend WithEvents ButtonGotoBank5 As Button
    Friend WithEvents ButtonGotoBank6 As Button
    Friend WithEvents ButtonGotoBank7 As Button
    Friend WithEvents ButtonGotoBank8 As Button
    Friend WithEvents ButtonGotoBank9 As Button
    Friend WithEvents ButtonGotoBank10 As Button
    Friend WithEvents GroupBoxChannelSelect As GroupBox
    Friend WithEvents ButtonSelectB8 As Button
    Friend WithEvents ButtonSelectB7 As Button
    Friend WithEvents ButtonSelectB6 As Button
    Friend WithEvents ButtonSelectB5 As Button
    Friend WithEvents ButtonSelectB4 As Button
    Friend WithEvents ButtonSelectB3 As Button
    Friend WithEvents ButtonSelectB2 As Button
    Friend WithEvents ButtonSelectB1 As Button
    Friend WithEvents ButtonSelectB9 As Button
    Friend WithEvents ButtonSelectB10 As Button
    Friend WithEvents GroupChannelView As GroupBox
    Friend WithEvents LabelSelectCount As Label
    Friend WithEvents TextBoxSelectCount As TextBox
    Friend WithEvents GroupBoxSelectFunctions As GroupBox
    Friend WithEvents ButtonCopy As Button
    Friend WithEvents ButtonSaveToFile As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ButtonPaste As Button
    Friend WithEvents ButtonMove As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents GroupBoxFind As GroupBox
    Friend WithEvents ButtonFind As Button
    Friend WithEvents ButtonTune As Button
    Friend WithEvents GroupBoxFastTune As GroupBox
    Friend WithEvents ButtonStore As Button
    Friend WithEvents GroupBoxStore As GroupBox
    Friend WithEvents CheckBoxCSV As CheckBox
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents GroupBoxPrintBank As GroupBox
    Friend WithEvents ButtomPBankAll As Button
    Friend WithEvents ButtomPBank10 As Button
    Friend WithEvents ButtomPBank9 As Button
    Friend WithEvents ButtomPBank8 As Button
    Friend WithEvents ButtomPBank7 As Button
    Friend WithEvents ButtomPBank6 As Button
    Friend WithEvents ButtomPBank5 As Button
    Friend WithEvents ButtomPBank4 As Button
    Friend WithEvents ButtomPBank3 As Button
    Friend WithEvents ButtomPBank2 As Button
    Friend WithEvents ButtomPBank1 As Button
    Friend WithEvents GroupBoxDupFreq As GroupBox
    Friend WithEvents CheckBoxDupFreqWarn As CheckBox
    Friend WithEvents ButtonCtrlC As Button
    Friend WithEvents ButtonCtrlV As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ButtonSortBank As Button
    Friend WithEvents GroupBoxSortBank As GroupBox
    Friend WithEvents Bank As DataGridViewTextBoxColumn
    Friend WithEvents Bank_Name_Tag As DataGridViewTextBoxColumn
    Friend WithEvents Channel As DataGridViewTextBoxColumn
    Friend WithEvents Name_Tag As DataGridViewTextBoxColumn
    Friend WithEvents Frequency As DataGridViewTextBoxColumn
    Friend WithEvents Modulation As DataGridViewComboBoxColumn
    Friend WithEvents Tone As DataGridViewComboBoxColumn
    Friend WithEvents CDValue As DataGridViewTextBoxColumn
    Friend WithEvents Delay As DataGridViewComboBoxColumn
    Friend WithEvents Lockout As DataGridViewComboBoxColumn
    Friend WithEvents Priority As DataGridViewComboBoxColumn
    Friend WithEvents Delete As DataGridViewCheckBoxColumn
End Class
