<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormGlobalLockouts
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

    'Required by Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DataGridViewGlobalLockouts = New System.Windows.Forms.DataGridView()
        Me.Index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frequency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Delete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GroupBoxGlobalFreqAdd = New System.Windows.Forms.GroupBox()
        Me.TextBoxAddFreq = New System.Windows.Forms.TextBox()
        Me.ButtonAddFreq = New System.Windows.Forms.Button()
        Me.ButtonSelectAll = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonSaveToFile = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        CType(Me.DataGridViewGlobalLockouts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGlobalFreqAdd.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewGlobalLockouts
        '
        Me.DataGridViewGlobalLockouts.AllowUserToAddRows = False
        Me.DataGridViewGlobalLockouts.AllowUserToDeleteRows = False
        Me.DataGridViewGlobalLockouts.AllowUserToResizeColumns = False
        Me.DataGridViewGlobalLockouts.AllowUserToResizeRows = False
        Me.DataGridViewGlobalLockouts.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewGlobalLockouts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewGlobalLockouts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Index, Me.Frequency, Me.Delete})
        Me.DataGridViewGlobalLockouts.Location = New System.Drawing.Point(12, 12)
        Me.DataGridViewGlobalLockouts.Name = "DataGridViewGlobalLockouts"
        Me.DataGridViewGlobalLockouts.Size = New System.Drawing.Size(260, 261)
        Me.DataGridViewGlobalLockouts.TabIndex = 0
        '
        'Index
        '
        Me.Index.HeaderText = "Index"
        Me.Index.MinimumWidth = 50
        Me.Index.Name = "Index"
        Me.Index.ReadOnly = True
        Me.Index.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Index.ToolTipText = "Index Values"
        '
        'Frequency
        '
        Me.Frequency.HeaderText = "Frequency"
        Me.Frequency.MinimumWidth = 100
        Me.Frequency.Name = "Frequency"
        Me.Frequency.ReadOnly = True
        Me.Frequency.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Frequency.ToolTipText = "Frequency Values"
        '
        'Delete
        '
        Me.Delete.HeaderText = "Select"
        Me.Delete.MinimumWidth = 50
        Me.Delete.Name = "Delete"
        Me.Delete.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Delete.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Delete.ToolTipText = "Select Frequency"
        '
        'GroupBoxGlobalFreqAdd
        '
        Me.GroupBoxGlobalFreqAdd.Controls.Add(Me.TextBoxAddFreq)
        Me.GroupBoxGlobalFreqAdd.Controls.Add(Me.ButtonAddFreq)
        Me.GroupBoxGlobalFreqAdd.Location = New System.Drawing.Point(13, 287)
        Me.GroupBoxGlobalFreqAdd.Name = "GroupBoxGlobalFreqAdd"
        Me.GroupBoxGlobalFreqAdd.Size = New System.Drawing.Size(175, 55)
        Me.GroupBoxGlobalFreqAdd.TabIndex = 1
        Me.GroupBoxGlobalFreqAdd.TabStop = False
        Me.GroupBoxGlobalFreqAdd.Text = "Add Global Lockout Frequency"
        '
        'TextBoxAddFreq
        '
        Me.TextBoxAddFreq.Location = New System.Drawing.Point(12, 22)
        Me.TextBoxAddFreq.Name = "TextBoxAddFreq"
        Me.TextBoxAddFreq.Size = New System.Drawing.Size(85, 20)
        Me.TextBoxAddFreq.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextBoxAddFreq, "Enter frequency to add to list")
        '
        'ButtonAddFreq
        '
        Me.ButtonAddFreq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonAddFreq.Location = New System.Drawing.Point(110, 20)
        Me.ButtonAddFreq.Name = "ButtonAddFreq"
        Me.ButtonAddFreq.Size = New System.Drawing.Size(57, 23)
        Me.ButtonAddFreq.TabIndex = 0
        Me.ButtonAddFreq.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.ButtonAddFreq, "Add frequenct to list")
        Me.ButtonAddFreq.UseVisualStyleBackColor = True
        '
        'ButtonSelectAll
        '
        Me.ButtonSelectAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSelectAll.Location = New System.Drawing.Point(194, 289)
        Me.ButtonSelectAll.Name = "ButtonSelectAll"
        Me.ButtonSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSelectAll.TabIndex = 2
        Me.ButtonSelectAll.Text = "Select All"
        Me.ToolTip1.SetToolTip(Me.ButtonSelectAll, "Select/Deselect all frequencies")
        Me.ButtonSelectAll.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDelete.Location = New System.Drawing.Point(194, 319)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDelete.TabIndex = 3
        Me.ButtonDelete.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.ButtonDelete, "Delete selected frequencies")
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonSaveToFile
        '
        Me.ButtonSaveToFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSaveToFile.Location = New System.Drawing.Point(194, 348)
        Me.ButtonSaveToFile.Name = "ButtonSaveToFile"
        Me.ButtonSaveToFile.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSaveToFile.TabIndex = 4
        Me.ButtonSaveToFile.Text = "SaveToFile"
        Me.ToolTip1.SetToolTip(Me.ButtonSaveToFile, "Save Select Frequencies To File")
        Me.ButtonSaveToFile.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPrint.Location = New System.Drawing.Point(13, 348)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(75, 23)
        Me.ButtonPrint.TabIndex = 5
        Me.ButtonPrint.Text = "Print"
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'FormGlobalLockouts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 377)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.ButtonSaveToFile)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonSelectAll)
        Me.Controls.Add(Me.GroupBoxGlobalFreqAdd)
        Me.Controls.Add(Me.DataGridViewGlobalLockouts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(300, 420)
        Me.MinimumSize = New System.Drawing.Size(300, 420)
        Me.Name = "FormGlobalLockouts"
        Me.Text = "Global Frequency Lockouts"
        CType(Me.DataGridViewGlobalLockouts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGlobalFreqAdd.ResumeLayout(False)
        Me.GroupBoxGlobalFreqAdd.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewGlobalLockouts As DataGridView
    Friend WithEvents GroupBoxGlobalFreqAdd As GroupBox
    Friend WithEvents TextBoxAddFreq As TextBox
    Friend WithEvents ButtonAddFreq As Button
    Friend WithEvents Index As DataGridViewTextBoxColumn
    Friend WithEvents Frequency As DataGridViewTextBoxColumn
    Friend WithEvents Delete As DataGridViewCheckBoxColumn
    Friend WithEvents ButtonSelectAll As Button
    Friend WithEvents ButtonDelete As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ButtonSaveToFile As Button
    Friend WithEvents ButtonPrint As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
End Class
