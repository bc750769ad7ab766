Imports System.ComponentModel
Imports System.Windows.Forms.DataGridView

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBandSettings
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
        Me.DataGridViewBands = New System.Windows.Forms.DataGridView()
        Me.band = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stepsize = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.modulation = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.default_step = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.default_mod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ButtonResetDefault = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        CType(Me.DataGridViewBands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewBands
        '
        Me.DataGridViewBands.AllowUserToAddRows = False
        Me.DataGridViewBands.AllowUserToDeleteRows = False
        Me.DataGridViewBands.AllowUserToResizeColumns = False
        Me.DataGridViewBands.AllowUserToResizeRows = False
        Me.DataGridViewBands.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewBands.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewBands.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.band, Me.stepsize, Me.modulation, Me.default_step, Me.default_mod})
        Me.DataGridViewBands.Location = New System.Drawing.Point(3, 25)
        Me.DataGridViewBands.MultiSelect = False
        Me.DataGridViewBands.Name = "DataGridViewBands"
        Me.DataGridViewBands.Size = New System.Drawing.Size(378, 609)
        Me.DataGridViewBands.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.DataGridViewBands, "Band Step and Modulation Settings")
        '
        'band
        '
        Me.band.HeaderText = "Frequency Band (MHz)"
        Me.band.MinimumWidth = 70
        Me.band.Name = "band"
        Me.band.ReadOnly = True
        Me.band.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.band.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.band.ToolTipText = "Frequency Band"
        '
        'stepsize
        '
        Me.stepsize.HeaderText = "Step Size (kHz)"
        Me.stepsize.MinimumWidth = 60
        Me.stepsize.Name = "stepsize"
        Me.stepsize.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.stepsize.ToolTipText = "Frequency Step Size"
        '
        'modulation
        '
        Me.modulation.DividerWidth = 5
        Me.modulation.HeaderText = "Modulation"
        Me.modulation.MinimumWidth = 65
        Me.modulation.Name = "modulation"
        Me.modulation.ToolTipText = "Modulation Type"
        '
        'default_step
        '
        Me.default_step.HeaderText = "Default Step (kHz)"
        Me.default_step.MinimumWidth = 65
        Me.default_step.Name = "default_step"
        Me.default_step.ReadOnly = True
        '
        'default_mod
        '
        Me.default_mod.HeaderText = "Default Modulation"
        Me.default_mod.MinimumWidth = 65
        Me.default_mod.Name = "default_mod"
        Me.default_mod.ReadOnly = True
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPrint.Location = New System.Drawing.Point(12, 640)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(75, 23)
        Me.ButtonPrint.TabIndex = 1
        Me.ButtonPrint.Text = "Print"
        Me.ToolTip1.SetToolTip(Me.ButtonPrint, "Print Form")
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'SaveFileDialog1
        '
        '
        'ButtonResetDefault
        '
        Me.ButtonResetDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonResetDefault.Location = New System.Drawing.Point(264, 640)
        Me.ButtonResetDefault.Name = "ButtonResetDefault"
        Me.ButtonResetDefault.Size = New System.Drawing.Size(104, 23)
        Me.ButtonResetDefault.TabIndex = 3
        Me.ButtonResetDefault.Text = "Reset All Defaults"
        Me.ToolTip1.SetToolTip(Me.ButtonResetDefault, "Reset All Bands to Default Values")
        Me.ButtonResetDefault.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(369, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "WARNING - Please consult User Manual for details of operation"
        Me.ToolTip1.SetToolTip(Me.Label1, "Band Plan Settings - Please consult User Manual for details of operation")
        '
        'FormBandSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 668)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonResetDefault)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.DataGridViewBands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FormBandSettings"
        Me.Text = "Band Settings"
        Me.ToolTip1.SetToolTip(Me, "Please refer to User Manual for Band Settings ")
        CType(Me.DataGridViewBands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridViewBands As DataGridView
    Friend WithEvents ButtonPrint As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents band As DataGridViewTextBoxColumn
    Friend WithEvents stepsize As DataGridViewComboBoxColumn
    Friend WithEvents modulation As DataGridViewComboBoxColumn
    Friend WithEvents default_step As DataGridViewTextBoxColumn
    Friend WithEvents default_mod As DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ButtonResetDefault As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
End Class
