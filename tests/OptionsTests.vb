''' <summary>The Options window: its changes reach FormMain and the settings file.</summary>
Public Class OptionsTests

    ''' <summary>
    ''' Picking an item applies it at once to FormMain's field and the status timer; after a write,
    ''' overwriting the fields and reading the file must bring 750 and 50 back.
    ''' </summary>
    <Fact>
    Public Sub ChangedOptionReachesFormMainAndSurvivesIniWriteThenRead()
        Program.Running()
        Ui.Run(Sub()
                   Main.ToolStripMenuItemOptions.PerformClick()
                   Dim options As FormOptions = My.MyProject.Forms.FormOptions
                   ' Setting SelectedItem in code raises the change event as a user's pick does.
                   options.ComboBoxStatusRefresh.SelectedItem = "750"
                   options.ComboBoxSnapSize.SelectedItem = "50"
                   Assert.Equal(750, Main.timer_status_tick)
                   Assert.Equal(750, Main.TimerStatus.Interval)
                   Assert.Equal(50, Main.form_snap_size)
                   Program.Invoke("Ini_Data_Write")
                   Main.timer_status_tick = 300
                   Main.form_snap_size = 30
                   Program.Invoke("Ini_Data_Read")
                   Assert.Equal(750, Main.timer_status_tick)
                   Assert.Equal(50, Main.form_snap_size)
                   ' 300 and 30 go back through the window before it closes, so later tests run
                   ' with those values in FormMain.
                   options.ComboBoxStatusRefresh.SelectedItem = "300"
                   options.ComboBoxSnapSize.SelectedItem = "30"
                   options.ButtonClose.PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' Closed and reopened, so the second open must build the list again: one entry per recording
    ''' device, with the program's chosen device selected.
    ''' </summary>
    <Fact>
    Public Sub ClosedOptionsOpenAgainWithTheRecordingInputs()
        Program.Running()
        Ui.Run(Sub()
                   Main.ToolStripMenuItemOptions.PerformClick()
                   My.MyProject.Forms.FormOptions.ButtonClose.PerformClick()
                   Main.ToolStripMenuItemOptions.PerformClick()
                   Assert.NotEmpty(Main.record_device_list)
                   Assert.Equal(Main.record_device_list.Count, My.MyProject.Forms.FormOptions.ListBoxRecordInputs.Items.Count)
                   Assert.Equal(Main.record_device_number, My.MyProject.Forms.FormOptions.ListBoxRecordInputs.SelectedIndex)
                   My.MyProject.Forms.FormOptions.ButtonClose.PerformClick()
               End Sub)
    End Sub

End Class
