<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDCSTable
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
        Me.DataGridDCSTable = New System.Windows.Forms.DataGridView
        Me.DCS1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCS2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCS3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCS4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCS5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCS6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCS7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCS8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DataGridDCSTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridDCSTable
        '
        Me.DataGridDCSTable.AllowUserToAddRows = False
        Me.DataGridDCSTable.AllowUserToDeleteRows = False
        Me.DataGridDCSTable.AllowUserToResizeColumns = False
        Me.DataGridDCSTable.AllowUserToResizeRows = False
        Me.DataGridDCSTable.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridDCSTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridDCSTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DCS1, Me.DCS2, Me.DCS3, Me.DCS4, Me.DCS5, Me.DCS6, Me.DCS7, Me.DCS8})
        Me.DataGridDCSTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridDCSTable.Location = New System.Drawing.Point(2, 2)
        Me.DataGridDCSTable.Name = "DataGridDCSTable"
        Me.DataGridDCSTable.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridDCSTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridDCSTable.Size = New System.Drawing.Size(444, 314)
        Me.DataGridDCSTable.TabIndex = 0
        '
        'DCS1
        '
        Me.DCS1.HeaderText = "DCS"
        Me.DCS1.MinimumWidth = 50
        Me.DCS1.Name = "DCS1"
        Me.DCS1.ToolTipText = "DCS Code Value"
        '
        'DCS2
        '
        Me.DCS2.HeaderText = "DCS"
        Me.DCS2.MinimumWidth = 50
        Me.DCS2.Name = "DCS2"
        Me.DCS2.ToolTipText = "DCS Code Value"
        '
        'DCS3
        '
        Me.DCS3.HeaderText = "DCS"
        Me.DCS3.MinimumWidth = 50
        Me.DCS3.Name = "DCS3"
        Me.DCS3.ToolTipText = "DCS Code Value"
        '
        'DCS4
        '
        Me.DCS4.HeaderText = "DCS"
        Me.DCS4.MinimumWidth = 50
        Me.DCS4.Name = "DCS4"
        Me.DCS4.ToolTipText = "DCS Code Value"
        '
        'DCS5
        '
        Me.DCS5.HeaderText = "DCS"
        Me.DCS5.MinimumWidth = 50
        Me.DCS5.Name = "DCS5"
        Me.DCS5.ToolTipText = "DCS Code Value"
        '
        'DCS6
        '
        Me.DCS6.HeaderText = "DCS"
        Me.DCS6.MinimumWidth = 50
        Me.DCS6.Name = "DCS6"
        Me.DCS6.ToolTipText = "DCS Code Value"
        '
        'DCS7
        '
        Me.DCS7.HeaderText = "DCS"
        Me.DCS7.MinimumWidth = 50
        Me.DCS7.Name = "DCS7"
        Me.DCS7.ToolTipText = "DCS Code Value"
        '
        'DCS8
        '
        Me.DCS8.HeaderText = "DCS"
        Me.DCS8.MinimumWidth = 50
        Me.DCS8.Name = "DCS8"
        Me.DCS8.ToolTipText = "DCS Code Value"
        '
        'FormDCSTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 314)
        Me.Controls.Add(Me.DataGridDCSTable)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(465, 357)
        Me.MinimumSize = New System.Drawing.Size(465, 357)
        Me.Name = "FormDCSTable"
        Me.Text = "DCS Codes Table"
        CType(Me.DataGridDCSTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridDCSTable As System.Windows.Forms.DataGridView
    Friend WithEvents DCS1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCS2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCS3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCS4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCS5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCS6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCS7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DCS8 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
