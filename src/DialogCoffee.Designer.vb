<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogCoffee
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.ButtonDND = New System.Windows.Forms.Button()
        Me.TextBoxCoffee = New System.Windows.Forms.TextBox()
        Me.ButtonCoffee = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.47541!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.52459!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonDND, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(213, 155)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(196, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK_Button.Location = New System.Drawing.Point(124, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'ButtonDND
        '
        Me.ButtonDND.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDND.Location = New System.Drawing.Point(3, 3)
        Me.ButtonDND.Name = "ButtonDND"
        Me.ButtonDND.Size = New System.Drawing.Size(114, 23)
        Me.ButtonDND.TabIndex = 1
        Me.ButtonDND.Text = "Do Not Show Again"
        Me.ButtonDND.UseVisualStyleBackColor = True
        '
        'TextBoxCoffee
        '
        Me.TextBoxCoffee.Location = New System.Drawing.Point(13, 13)
        Me.TextBoxCoffee.Multiline = True
        Me.TextBoxCoffee.Name = "TextBoxCoffee"
        Me.TextBoxCoffee.ReadOnly = True
        Me.TextBoxCoffee.Size = New System.Drawing.Size(397, 132)
        Me.TextBoxCoffee.TabIndex = 1
        '
        'ButtonCoffee
        '
        Me.ButtonCoffee.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonCoffee.Location = New System.Drawing.Point(13, 158)
        Me.ButtonCoffee.Name = "ButtonCoffee"
        Me.ButtonCoffee.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCoffee.TabIndex = 2
        Me.ButtonCoffee.Text = "Coffee Now"
        Me.ButtonCoffee.UseVisualStyleBackColor = True
        '
        'DialogCoffee
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 196)
        Me.Controls.Add(Me.ButtonCoffee)
        Me.Controls.Add(Me.TextBoxCoffee)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogCoffee"
        Me.ShowInTaskbar = False
        Me.Text = "DialogCoffee"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents TextBoxCoffee As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCoffee As System.Windows.Forms.Button
    Friend WithEvents ButtonDND As System.Windows.Forms.Button
End Class
