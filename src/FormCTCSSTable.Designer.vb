<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCTCSSTable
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
        Me.DataGridCTCSSTable = New System.Windows.Forms.DataGridView()
        Me.CTCSSDCS1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTCSS2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTCSS3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTCSS4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTCSS5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTCSS6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridCTCSSTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridCTCSSTable
        '
        Me.DataGridCTCSSTable.AllowUserToAddRows = False
        Me.DataGridCTCSSTable.AllowUserToDeleteRows = False
        Me.DataGridCTCSSTable.AllowUserToResizeColumns = False
        Me.DataGridCTCSSTable.AllowUserToResizeRows = False
        Me.DataGridCTCSSTable.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridCTCSSTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridCTCSSTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CTCSSDCS1, Me.CTCSS2, Me.CTCSS3, Me.CTCSS4, Me.CTCSS5, Me.CTCSS6})
        Me.DataGridCTCSSTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridCTCSSTable.Location = New System.Drawing.Point(2, 2)
        Me.DataGridCTCSSTable.Name = "DataGridCTCSSTable"
        Me.DataGridCTCSSTable.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridCTCSSTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridCTCSSTable.Size = New System.Drawing.Size(345, 225)
        Me.DataGridCTCSSTable.TabIndex = 0
        '
        'CTCSSDCS1
        '
        Me.CTCSSDCS1.HeaderText = "CTCSS"
        Me.CTCSSDCS1.MinimumWidth = 50
        Me.CTCSSDCS1.Name = "CTCSSDCS1"
        '
        'CTCSS2
        '
        Me.CTCSS2.HeaderText = "CTCSS"
        Me.CTCSS2.MinimumWidth = 50
        Me.CTCSS2.Name = "CTCSS2"
        '
        'CTCSS3
        '
        Me.CTCSS3.HeaderText = "CTCSS"
        Me.CTCSS3.MinimumWidth = 50
        Me.CTCSS3.Name = "CTCSS3"
        '
        'CTCSS4
        '
        Me.CTCSS4.HeaderText = "CTCSS"
        Me.CTCSS4.MinimumWidth = 50
        Me.CTCSS4.Name = "CTCSS4"
        '
        'CTCSS5
        '
        Me.CTCSS5.HeaderText = "CTCSS"
        Me.CTCSS5.MinimumWidth = 50
        Me.CTCSS5.Name = "CTCSS5"
        '
        'CTCSS6
        '
        Me.CTCSS6.HeaderText = "CTCSS"
        Me.CTCSS6.MinimumWidth = 50
        Me.CTCSS6.Name = "CTCSS6"
        '
        'FormCTCSSTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 226)
        Me.Controls.Add(Me.DataGridCTCSSTable)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(365, 269)
        Me.MinimumSize = New System.Drawing.Size(365, 269)
        Me.Name = "FormCTCSSTable"
        Me.Text = "CTCSS Frequencies Table"
        CType(Me.DataGridCTCSSTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridCTCSSTable As DataGridView
    Friend WithEvents CTCSSDCS1 As DataGridViewTextBoxColumn
    Friend WithEvents CTCSS2 As DataGridViewTextBoxColumn
    Friend WithEvents CTCSS3 As DataGridViewTextBoxColumn
    Friend WithEvents CTCSS4 As DataGridViewTextBoxColumn
    Friend WithEvents CTCSS5 As DataGridViewTextBoxColumn
    Friend WithEvents CTCSS6 As DataGridViewTextBoxColumn
End Class
