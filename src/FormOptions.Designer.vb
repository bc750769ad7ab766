<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOptions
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ComboBoxCheckDays = New System.Windows.Forms.ComboBox()
        Me.ComboBoxSnapSize = New System.Windows.Forms.ComboBox()
        Me.ComboBoxPrevNumber = New System.Windows.Forms.ComboBox()
        Me.ComboBoxStatusRefresh = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBatteryRefresh = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBatterySplashTime = New System.Windows.Forms.ComboBox()
        Me.ComboBoxRecordSampleRate = New System.Windows.Forms.ComboBox()
        Me.CheckBoxAutoUpdateCheck = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAutoPrev = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNotepadGMT = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxLatency = New System.Windows.Forms.TextBox()
        Me.GroupBoxRecordInputs = New System.Windows.Forms.GroupBox()
        Me.ListBoxRecordInputs = New System.Windows.Forms.ListBox()
        Me.GroupBoxRecordingFileName = New System.Windows.Forms.GroupBox()
        Me.CheckBoxAlternateName = New System.Windows.Forms.CheckBox()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.GroupBoxRecordInputs.SuspendLayout()
        Me.GroupBoxRecordingFileName.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Update check every (days)"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Text = "Form snap size"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 96)
        Me.Label3.Text = "Number of PREV backups"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 150)
        Me.Label4.Text = "Status refresh (ms)"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 177)
        Me.Label5.Text = "Battery meter refresh (ms)"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 204)
        Me.Label6.Text = "Battery splash time (ms, 0 = none)"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 231)
        Me.Label7.Text = "Status latency"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 258)
        Me.Label8.Text = "Recording sample rate (Hz)"
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 7
        '
        'ComboBoxCheckDays
        '
        Me.ComboBoxCheckDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCheckDays.Items.AddRange(New Object() {"1", "2", "3", "5", "7", "14", "30"})
        Me.ComboBoxCheckDays.Location = New System.Drawing.Point(200, 12)
        Me.ComboBoxCheckDays.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxCheckDays.Name = "ComboBoxCheckDays"
        Me.ComboBoxCheckDays.TabIndex = 8
        '
        'ComboBoxSnapSize
        '
        Me.ComboBoxSnapSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSnapSize.Items.AddRange(New Object() {"0", "10", "20", "30", "40", "50"})
        Me.ComboBoxSnapSize.Location = New System.Drawing.Point(200, 39)
        Me.ComboBoxSnapSize.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxSnapSize.Name = "ComboBoxSnapSize"
        Me.ComboBoxSnapSize.TabIndex = 9
        '
        'ComboBoxPrevNumber
        '
        Me.ComboBoxPrevNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPrevNumber.Items.AddRange(New Object() {"10", "20", "50", "100", "200", "500"})
        Me.ComboBoxPrevNumber.Location = New System.Drawing.Point(200, 93)
        Me.ComboBoxPrevNumber.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxPrevNumber.Name = "ComboBoxPrevNumber"
        Me.ComboBoxPrevNumber.TabIndex = 10
        '
        'ComboBoxStatusRefresh
        '
        Me.ComboBoxStatusRefresh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatusRefresh.Items.AddRange(New Object() {"100", "200", "300", "400", "500", "750", "1000"})
        Me.ComboBoxStatusRefresh.Location = New System.Drawing.Point(200, 147)
        Me.ComboBoxStatusRefresh.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxStatusRefresh.Name = "ComboBoxStatusRefresh"
        Me.ComboBoxStatusRefresh.TabIndex = 11
        '
        'ComboBoxBatteryRefresh
        '
        Me.ComboBoxBatteryRefresh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBatteryRefresh.Items.AddRange(New Object() {"5000", "10000", "20000", "30000", "60000"})
        Me.ComboBoxBatteryRefresh.Location = New System.Drawing.Point(200, 174)
        Me.ComboBoxBatteryRefresh.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxBatteryRefresh.Name = "ComboBoxBatteryRefresh"
        Me.ComboBoxBatteryRefresh.TabIndex = 12
        '
        'ComboBoxBatterySplashTime
        '
        Me.ComboBoxBatterySplashTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBatterySplashTime.Items.AddRange(New Object() {"0", "1000", "2000", "3000", "5000"})
        Me.ComboBoxBatterySplashTime.Location = New System.Drawing.Point(200, 201)
        Me.ComboBoxBatterySplashTime.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxBatterySplashTime.Name = "ComboBoxBatterySplashTime"
        Me.ComboBoxBatterySplashTime.TabIndex = 13
        '
        'ComboBoxRecordSampleRate
        '
        Me.ComboBoxRecordSampleRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRecordSampleRate.Items.AddRange(New Object() {"8000", "11025", "16000", "22050", "32000", "44100", "48000"})
        Me.ComboBoxRecordSampleRate.Location = New System.Drawing.Point(200, 255)
        Me.ComboBoxRecordSampleRate.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxRecordSampleRate.Name = "ComboBoxRecordSampleRate"
        Me.ComboBoxRecordSampleRate.TabIndex = 14
        '
        'CheckBoxAutoUpdateCheck
        '
        Me.CheckBoxAutoUpdateCheck.AutoSize = True
        Me.CheckBoxAutoUpdateCheck.Location = New System.Drawing.Point(310, 14)
        Me.CheckBoxAutoUpdateCheck.Text = "Check for updates at start-up"
        Me.CheckBoxAutoUpdateCheck.Name = "CheckBoxAutoUpdateCheck"
        Me.CheckBoxAutoUpdateCheck.TabIndex = 15
        '
        'CheckBoxAutoPrev
        '
        Me.CheckBoxAutoPrev.AutoSize = True
        Me.CheckBoxAutoPrev.Location = New System.Drawing.Point(12, 68)
        Me.CheckBoxAutoPrev.Text = "Save a PREV backup before each load"
        Me.CheckBoxAutoPrev.Name = "CheckBoxAutoPrev"
        Me.CheckBoxAutoPrev.TabIndex = 16
        '
        'CheckBoxNotepadGMT
        '
        Me.CheckBoxNotepadGMT.AutoSize = True
        Me.CheckBoxNotepadGMT.Location = New System.Drawing.Point(12, 122)
        Me.CheckBoxNotepadGMT.Text = "Notepad times in GMT"
        Me.CheckBoxNotepadGMT.Name = "CheckBoxNotepadGMT"
        Me.CheckBoxNotepadGMT.TabIndex = 17
        '
        'TextBoxLatency
        '
        Me.TextBoxLatency.Location = New System.Drawing.Point(200, 228)
        Me.TextBoxLatency.ReadOnly = True
        Me.TextBoxLatency.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxLatency.Name = "TextBoxLatency"
        Me.TextBoxLatency.TabIndex = 18
        '
        'ListBoxRecordInputs
        '
        Me.ListBoxRecordInputs.Location = New System.Drawing.Point(10, 19)
        Me.ListBoxRecordInputs.Size = New System.Drawing.Size(480, 56)
        Me.ListBoxRecordInputs.Name = "ListBoxRecordInputs"
        Me.ListBoxRecordInputs.TabIndex = 19
        '
        'GroupBoxRecordInputs
        '
        Me.GroupBoxRecordInputs.Controls.Add(Me.ListBoxRecordInputs)
        Me.GroupBoxRecordInputs.Location = New System.Drawing.Point(12, 282)
        Me.GroupBoxRecordInputs.Size = New System.Drawing.Size(500, 85)
        Me.GroupBoxRecordInputs.Text = "Recording input"
        Me.GroupBoxRecordInputs.Name = "GroupBoxRecordInputs"
        Me.GroupBoxRecordInputs.TabIndex = 20
        '
        'CheckBoxAlternateName
        '
        Me.CheckBoxAlternateName.AutoSize = True
        Me.CheckBoxAlternateName.Location = New System.Drawing.Point(10, 20)
        Me.CheckBoxAlternateName.Text = "Name recordings after the channel name tag"
        Me.CheckBoxAlternateName.Name = "CheckBoxAlternateName"
        Me.CheckBoxAlternateName.TabIndex = 21
        '
        'GroupBoxRecordingFileName
        '
        Me.GroupBoxRecordingFileName.Controls.Add(Me.CheckBoxAlternateName)
        Me.GroupBoxRecordingFileName.Location = New System.Drawing.Point(12, 373)
        Me.GroupBoxRecordingFileName.Size = New System.Drawing.Size(500, 48)
        Me.GroupBoxRecordingFileName.Text = "Recording file name"
        Me.GroupBoxRecordingFileName.Name = "GroupBoxRecordingFileName"
        Me.GroupBoxRecordingFileName.TabIndex = 22
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(437, 430)
        Me.ButtonClose.Size = New System.Drawing.Size(75, 23)
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.TabIndex = 23
        '
        'FormOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 465)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboBoxCheckDays)
        Me.Controls.Add(Me.ComboBoxSnapSize)
        Me.Controls.Add(Me.ComboBoxPrevNumber)
        Me.Controls.Add(Me.ComboBoxStatusRefresh)
        Me.Controls.Add(Me.ComboBoxBatteryRefresh)
        Me.Controls.Add(Me.ComboBoxBatterySplashTime)
        Me.Controls.Add(Me.ComboBoxRecordSampleRate)
        Me.Controls.Add(Me.CheckBoxAutoUpdateCheck)
        Me.Controls.Add(Me.CheckBoxAutoPrev)
        Me.Controls.Add(Me.CheckBoxNotepadGMT)
        Me.Controls.Add(Me.TextBoxLatency)
        Me.Controls.Add(Me.GroupBoxRecordInputs)
        Me.Controls.Add(Me.GroupBoxRecordingFileName)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormOptions"
        Me.Text = "Options"
        Me.GroupBoxRecordInputs.ResumeLayout(False)
        Me.GroupBoxRecordingFileName.ResumeLayout(False)
        Me.GroupBoxRecordingFileName.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCheckDays As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxSnapSize As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxPrevNumber As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxStatusRefresh As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBatteryRefresh As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBatterySplashTime As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxRecordSampleRate As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxAutoUpdateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoPrev As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxNotepadGMT As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxLatency As System.Windows.Forms.TextBox
    Friend WithEvents ListBoxRecordInputs As System.Windows.Forms.ListBox
    Friend WithEvents GroupBoxRecordInputs As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxAlternateName As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxRecordingFileName As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
