<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCustomSearch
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
        Me.DataGridViewCustomSearch = New System.Windows.Forms.DataGridView()
        Me.Bank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankNameTag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StartFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EndFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DefaultStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DefaultEnd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonSaveToFile = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonResetDefaults = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        CType(Me.DataGridViewCustomSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewCustomSearch
        '
        Me.DataGridViewCustomSearch.AllowUserToAddRows = False
        Me.DataGridViewCustomSearch.AllowUserToDeleteRows = False
        Me.DataGridViewCustomSearch.AllowUserToResizeColumns = False
        Me.DataGridViewCustomSearch.AllowUserToResizeRows = False
        Me.DataGridViewCustomSearch.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewCustomSearch.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DataGridViewCustomSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewCustomSearch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bank, Me.BankNameTag, Me.StartFreq, Me.EndFreq, Me.DefaultStart, Me.DefaultEnd})
        Me.DataGridViewCustomSearch.Location = New System.Drawing.Point(12, 8)
        Me.DataGridViewCustomSearch.Name = "DataGridViewCustomSearch"
        Me.DataGridViewCustomSearch.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewCustomSearch.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridViewCustomSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewCustomSearch.Size = New System.Drawing.Size(646, 251)
        Me.DataGridViewCustomSearch.TabIndex = 0
        '
        'Bank
        '
        Me.Bank.HeaderText = "Bank"
        Me.Bank.MinimumWidth = 40
        Me.Bank.Name = "Bank"
        Me.Bank.ReadOnly = True
        Me.Bank.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Bank.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Bank.ToolTipText = "Scan Bank Number"
        '
        'BankNameTag
        '
        Me.BankNameTag.HeaderText = "Bank Name Tag"
        Me.BankNameTag.MinimumWidth = 150
        Me.BankNameTag.Name = "BankNameTag"
        Me.BankNameTag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BankNameTag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'StartFreq
        '
        Me.StartFreq.HeaderText = "Start Frequency"
        Me.StartFreq.MinimumWidth = 100
        Me.StartFreq.Name = "StartFreq"
        Me.StartFreq.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StartFreq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.StartFreq.ToolTipText = "Scan Start Frequency - 25MHz min."
        '
        'EndFreq
        '
        Me.EndFreq.DividerWidth = 10
        Me.EndFreq.HeaderText = "End Frequency"
        Me.EndFreq.MinimumWidth = 100
        Me.EndFreq.Name = "EndFreq"
        Me.EndFreq.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EndFreq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.EndFreq.ToolTipText = "Scan End Frequency - 960Mhz max."
        '
        'DefaultStart
        '
        Me.DefaultStart.HeaderText = "Default Start Freq."
        Me.DefaultStart.MinimumWidth = 100
        Me.DefaultStart.Name = "DefaultStart"
        Me.DefaultStart.ReadOnly = True
        Me.DefaultStart.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DefaultStart.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DefaultEnd
        '
        Me.DefaultEnd.HeaderText = "Default End Freq."
        Me.DefaultEnd.MinimumWidth = 100
        Me.DefaultEnd.Name = "DefaultEnd"
        Me.DefaultEnd.ReadOnly = True
        Me.DefaultEnd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DefaultEnd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ButtonSaveToFile
        '
        Me.ButtonSaveToFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSaveToFile.Location = New System.Drawing.Point(583, 265)
        Me.ButtonSaveToFile.Name = "ButtonSaveToFile"
        Me.ButtonSaveToFile.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSaveToFile.TabIndex = 1
        Me.ButtonSaveToFile.Text = "SaveToFile"
        Me.ToolTip1.SetToolTip(Me.ButtonSaveToFile, "Save Data To File")
        Me.ButtonSaveToFile.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        '
        'ButtonResetDefaults
        '
        Me.ButtonResetDefaults.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonResetDefaults.Location = New System.Drawing.Point(283, 265)
        Me.ButtonResetDefaults.Name = "ButtonResetDefaults"
        Me.ButtonResetDefaults.Size = New System.Drawing.Size(100, 23)
        Me.ButtonResetDefaults.TabIndex = 3
        Me.ButtonResetDefaults.Text = "Reset All Defaults"
        Me.ToolTip1.SetToolTip(Me.ButtonResetDefaults, "Reset All Custom Search Bands to Default Values")
        Me.ButtonResetDefaults.UseVisualStyleBackColor = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPrint.Location = New System.Drawing.Point(12, 265)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(75, 23)
        Me.ButtonPrint.TabIndex = 2
        Me.ButtonPrint.Text = "Print"
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'FormCustomSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 292)
        Me.Controls.Add(Me.ButtonResetDefaults)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.ButtonSaveToFile)
        Me.Controls.Add(Me.DataGridViewCustomSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(680, 335)
        Me.MinimumSize = New System.Drawing.Size(680, 335)
        Me.Name = "FormCustomSearch"
        Me.Text = "Custom Search Frequencies"
        CType(Me.DataGridViewCustomSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewCustomSearch As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonSaveToFile As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ButtonResetDefaults As System.Windows.Forms.Button
    Friend WithEvents Bank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankNameTag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StartFreq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EndFreq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefaultStart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefaultEnd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
