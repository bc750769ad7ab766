<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCloseCallBank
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
        Me.DataGridViewCCBank = New System.Windows.Forms.DataGridView()
        Me.cc_channel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cc_freq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cc_mod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cc_tone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.ButtonClearBank = New System.Windows.Forms.Button()
        Me.ButtonCCStore = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        CType(Me.DataGridViewCCBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewCCBank
        '
        Me.DataGridViewCCBank.AllowUserToAddRows = False
        Me.DataGridViewCCBank.AllowUserToDeleteRows = False
        Me.DataGridViewCCBank.AllowUserToResizeColumns = False
        Me.DataGridViewCCBank.AllowUserToResizeRows = False
        Me.DataGridViewCCBank.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewCCBank.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewCCBank.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cc_channel, Me.cc_freq, Me.cc_mod, Me.cc_tone})
        Me.DataGridViewCCBank.Location = New System.Drawing.Point(4, 12)
        Me.DataGridViewCCBank.Name = "DataGridViewCCBank"
        Me.DataGridViewCCBank.Size = New System.Drawing.Size(280, 249)
        Me.DataGridViewCCBank.TabIndex = 0
        '
        'cc_channel
        '
        Me.cc_channel.HeaderText = "Register"
        Me.cc_channel.MinimumWidth = 50
        Me.cc_channel.Name = "cc_channel"
        Me.cc_channel.ReadOnly = True
        '
        'cc_freq
        '
        Me.cc_freq.HeaderText = "Frequency"
        Me.cc_freq.MinimumWidth = 70
        Me.cc_freq.Name = "cc_freq"
        Me.cc_freq.ReadOnly = True
        '
        'cc_mod
        '
        Me.cc_mod.HeaderText = "Modulation"
        Me.cc_mod.MinimumWidth = 65
        Me.cc_mod.Name = "cc_mod"
        Me.cc_mod.ReadOnly = True
        '
        'cc_tone
        '
        Me.cc_tone.HeaderText = "Tone"
        Me.cc_tone.MinimumWidth = 45
        Me.cc_tone.Name = "cc_tone"
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Location = New System.Drawing.Point(4, 267)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(75, 23)
        Me.ButtonPrint.TabIndex = 1
        Me.ButtonPrint.Text = "Print"
        Me.ToolTip1.SetToolTip(Me.ButtonPrint, "Print Whole Form")
        Me.ButtonPrint.UseVisualStyleBackColor = True
        '
        'ButtonClearBank
        '
        Me.ButtonClearBank.Location = New System.Drawing.Point(209, 267)
        Me.ButtonClearBank.Name = "ButtonClearBank"
        Me.ButtonClearBank.Size = New System.Drawing.Size(75, 23)
        Me.ButtonClearBank.TabIndex = 2
        Me.ButtonClearBank.Text = "Clear Bank"
        Me.ToolTip1.SetToolTip(Me.ButtonClearBank, "Clear Close Call Bank Registers")
        Me.ButtonClearBank.UseVisualStyleBackColor = True
        '
        'ButtonCCStore
        '
        Me.ButtonCCStore.Location = New System.Drawing.Point(111, 267)
        Me.ButtonCCStore.Name = "ButtonCCStore"
        Me.ButtonCCStore.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCCStore.TabIndex = 3
        Me.ButtonCCStore.Text = "CC Store"
        Me.ToolTip1.SetToolTip(Me.ButtonCCStore, "Store Selected Close Call Hit")
        Me.ButtonCCStore.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'FormCloseCallBank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(289, 296)
        Me.Controls.Add(Me.ButtonCCStore)
        Me.Controls.Add(Me.ButtonClearBank)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.DataGridViewCCBank)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(305, 335)
        Me.Name = "FormCloseCallBank"
        Me.Text = "Close Call Bank"
        Me.ToolTip1.SetToolTip(Me, "Close Call Bank View")
        CType(Me.DataGridViewCCBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridViewCCBank As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ButtonClearBank As System.Windows.Forms.Button
    Friend WithEvents cc_channel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cc_freq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cc_mod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cc_tone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonCCStore As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
