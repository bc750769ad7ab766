<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogBattery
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
        Me.LabelBattery = New System.Windows.Forms.Label()
        Me.TextBoxBatV = New System.Windows.Forms.TextBox()
        Me.ProgressBarBattery = New System.Windows.Forms.ProgressBar()
        Me.LabelLowBatV = New System.Windows.Forms.Label()
        Me.LabelHighBatV = New System.Windows.Forms.Label()
        Me.L0 = New System.Windows.Forms.Label()
        Me.L1 = New System.Windows.Forms.Label()
        Me.L2 = New System.Windows.Forms.Label()
        Me.L3 = New System.Windows.Forms.Label()
        Me.L4 = New System.Windows.Forms.Label()
        Me.L5 = New System.Windows.Forms.Label()
        Me.L6 = New System.Windows.Forms.Label()
        Me.L7 = New System.Windows.Forms.Label()
        Me.L8 = New System.Windows.Forms.Label()
        Me.L9 = New System.Windows.Forms.Label()
        Me.L10 = New System.Windows.Forms.Label()
        Me.LabelMidBatV = New System.Windows.Forms.Label()
        Me.LabelCharged = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(237, 136)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK_Button.Location = New System.Drawing.Point(76, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'LabelBattery
        '
        Me.LabelBattery.AutoSize = True
        Me.LabelBattery.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBattery.Location = New System.Drawing.Point(14, 20)
        Me.LabelBattery.Name = "LabelBattery"
        Me.LabelBattery.Size = New System.Drawing.Size(291, 13)
        Me.LabelBattery.TabIndex = 1
        Me.LabelBattery.Text = "Your Scanner Battery Voltage / Charge State is at"
        '
        'TextBoxBatV
        '
        Me.TextBoxBatV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBatV.Location = New System.Drawing.Point(313, 12)
        Me.TextBoxBatV.Name = "TextBoxBatV"
        Me.TextBoxBatV.ReadOnly = True
        Me.TextBoxBatV.Size = New System.Drawing.Size(54, 26)
        Me.TextBoxBatV.TabIndex = 2
        '
        'ProgressBarBattery
        '
        Me.ProgressBarBattery.Location = New System.Drawing.Point(20, 80)
        Me.ProgressBarBattery.MarqueeAnimationSpeed = 10
        Me.ProgressBarBattery.Maximum = 0
        Me.ProgressBarBattery.Name = "ProgressBarBattery"
        Me.ProgressBarBattery.Size = New System.Drawing.Size(350, 23)
        Me.ProgressBarBattery.Step = 100
        Me.ProgressBarBattery.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarBattery.TabIndex = 3
        '
        'LabelLowBatV
        '
        Me.LabelLowBatV.AutoSize = True
        Me.LabelLowBatV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLowBatV.Location = New System.Drawing.Point(14, 48)
        Me.LabelLowBatV.Name = "LabelLowBatV"
        Me.LabelLowBatV.Size = New System.Drawing.Size(32, 13)
        Me.LabelLowBatV.TabIndex = 4
        Me.LabelLowBatV.Text = "2.xV"
        '
        'LabelHighBatV
        '
        Me.LabelHighBatV.AutoSize = True
        Me.LabelHighBatV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHighBatV.Location = New System.Drawing.Point(351, 48)
        Me.LabelHighBatV.Name = "LabelHighBatV"
        Me.LabelHighBatV.Size = New System.Drawing.Size(32, 13)
        Me.LabelHighBatV.TabIndex = 5
        Me.LabelHighBatV.Text = "3.xV"
        '
        'L0
        '
        Me.L0.AutoSize = True
        Me.L0.Location = New System.Drawing.Point(17, 60)
        Me.L0.Name = "L0"
        Me.L0.Size = New System.Drawing.Size(9, 13)
        Me.L0.TabIndex = 6
        Me.L0.Text = "|"
        '
        'L1
        '
        Me.L1.AutoSize = True
        Me.L1.Location = New System.Drawing.Point(50, 60)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(9, 13)
        Me.L1.TabIndex = 7
        Me.L1.Text = "|"
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.Location = New System.Drawing.Point(85, 60)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(9, 13)
        Me.L2.TabIndex = 8
        Me.L2.Text = "|"
        '
        'L3
        '
        Me.L3.AutoSize = True
        Me.L3.Location = New System.Drawing.Point(120, 60)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(9, 13)
        Me.L3.TabIndex = 9
        Me.L3.Text = "|"
        '
        'L4
        '
        Me.L4.AutoSize = True
        Me.L4.Location = New System.Drawing.Point(155, 60)
        Me.L4.Name = "L4"
        Me.L4.Size = New System.Drawing.Size(9, 13)
        Me.L4.TabIndex = 10
        Me.L4.Text = "|"
        '
        'L5
        '
        Me.L5.AutoSize = True
        Me.L5.Location = New System.Drawing.Point(190, 60)
        Me.L5.Name = "L5"
        Me.L5.Size = New System.Drawing.Size(9, 13)
        Me.L5.TabIndex = 11
        Me.L5.Text = "|"
        '
        'L6
        '
        Me.L6.AutoSize = True
        Me.L6.Location = New System.Drawing.Point(225, 60)
        Me.L6.Name = "L6"
        Me.L6.Size = New System.Drawing.Size(9, 13)
        Me.L6.TabIndex = 12
        Me.L6.Text = "|"
        '
        'L7
        '
        Me.L7.AutoSize = True
        Me.L7.Location = New System.Drawing.Point(260, 60)
        Me.L7.Name = "L7"
        Me.L7.Size = New System.Drawing.Size(9, 13)
        Me.L7.TabIndex = 13
        Me.L7.Text = "|"
        '
        'L8
        '
        Me.L8.AutoSize = True
        Me.L8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L8.Location = New System.Drawing.Point(295, 60)
        Me.L8.Name = "L8"
        Me.L8.Size = New System.Drawing.Size(10, 13)
        Me.L8.TabIndex = 14
        Me.L8.Text = "|"
        '
        'L9
        '
        Me.L9.AutoSize = True
        Me.L9.Location = New System.Drawing.Point(330, 60)
        Me.L9.Name = "L9"
        Me.L9.Size = New System.Drawing.Size(9, 13)
        Me.L9.TabIndex = 15
        Me.L9.Text = "|"
        '
        'L10
        '
        Me.L10.AutoSize = True
        Me.L10.Location = New System.Drawing.Point(365, 60)
        Me.L10.Name = "L10"
        Me.L10.Size = New System.Drawing.Size(9, 13)
        Me.L10.TabIndex = 16
        Me.L10.Text = "|"
        '
        'LabelMidBatV
        '
        Me.LabelMidBatV.AutoSize = True
        Me.LabelMidBatV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMidBatV.Location = New System.Drawing.Point(182, 48)
        Me.LabelMidBatV.Name = "LabelMidBatV"
        Me.LabelMidBatV.Size = New System.Drawing.Size(32, 13)
        Me.LabelMidBatV.TabIndex = 17
        Me.LabelMidBatV.Text = "2.xV"
        '
        'LabelCharged
        '
        Me.LabelCharged.AutoSize = True
        Me.LabelCharged.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCharged.Location = New System.Drawing.Point(295, 110)
        Me.LabelCharged.Name = "LabelCharged"
        Me.LabelCharged.Size = New System.Drawing.Size(10, 13)
        Me.LabelCharged.TabIndex = 18
        Me.LabelCharged.Text = "|"
        '
        'DialogBattery
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 177)
        Me.Controls.Add(Me.LabelCharged)
        Me.Controls.Add(Me.LabelMidBatV)
        Me.Controls.Add(Me.L10)
        Me.Controls.Add(Me.L9)
        Me.Controls.Add(Me.L8)
        Me.Controls.Add(Me.L7)
        Me.Controls.Add(Me.L6)
        Me.Controls.Add(Me.L5)
        Me.Controls.Add(Me.L4)
        Me.Controls.Add(Me.L3)
        Me.Controls.Add(Me.L2)
        Me.Controls.Add(Me.L1)
        Me.Controls.Add(Me.L0)
        Me.Controls.Add(Me.LabelHighBatV)
        Me.Controls.Add(Me.LabelLowBatV)
        Me.Controls.Add(Me.ProgressBarBattery)
        Me.Controls.Add(Me.TextBoxBatV)
        Me.Controls.Add(Me.LabelBattery)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogBattery"
        Me.ShowInTaskbar = False
        Me.Text = "Battery Voltage Charge Meter"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents LabelBattery As System.Windows.Forms.Label
    Friend WithEvents TextBoxBatV As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBarBattery As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelLowBatV As System.Windows.Forms.Label
    Friend WithEvents LabelHighBatV As System.Windows.Forms.Label
    Friend WithEvents L0 As System.Windows.Forms.Label
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents L3 As System.Windows.Forms.Label
    Friend WithEvents L4 As System.Windows.Forms.Label
    Friend WithEvents L5 As System.Windows.Forms.Label
    Friend WithEvents L6 As System.Windows.Forms.Label
    Friend WithEvents L7 As System.Windows.Forms.Label
    Friend WithEvents L8 As System.Windows.Forms.Label
    Friend WithEvents L9 As System.Windows.Forms.Label
    Friend WithEvents L10 As System.Windows.Forms.Label
    Friend WithEvents LabelMidBatV As System.Windows.Forms.Label
    Friend WithEvents LabelCharged As System.Windows.Forms.Label

End Class
