<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormData_Error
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
        Me.TextBoxOutOfBand = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'TextBoxOutOfBand
        '
        Me.TextBoxOutOfBand.Location = New System.Drawing.Point(13, 13)
        Me.TextBoxOutOfBand.Multiline = True
        Me.TextBoxOutOfBand.Name = "TextBoxOutOfBand"
        Me.TextBoxOutOfBand.ReadOnly = True
        Me.TextBoxOutOfBand.Size = New System.Drawing.Size(259, 146)
        Me.TextBoxOutOfBand.TabIndex = 0
        '
        'FormData_Error
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 169)
        Me.Controls.Add(Me.TextBoxOutOfBand)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(300, 212)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 212)
        Me.Name = "FormData_Error"
        Me.Text = "Data Entry Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxOutOfBand As System.Windows.Forms.TextBox
End Class
