Imports System.Drawing

''' <summary>Start-up and shut-down: settings file, run log, notepad file.</summary>
Public Class StartupTests

    <Fact>
    Public Sub StartWithoutIniRunsOnDefaultsAndCloseWritesIt()
        If Program.IsRunning() Then Program.Close()
        File.Delete(FormMain.ini_file)
        Program.Start()
        Ui.Run(Sub()
                   Assert.Equal(FormMain.default_status_tick, Main.TimerStatus.Interval)
                   Assert.Equal(500, Main.number_scan_channels)
                   Assert.Equal("AUTO", Main.scan_banks_mod(500))
               End Sub)
        Program.Close()
        Assert.Contains("ini_timer_status_tick=300", File.ReadAllText(FormMain.ini_file))
    End Sub

    <Fact>
    Public Sub SettingSurvivesIniWriteThenRead()
        If Not Program.IsRunning() Then Program.Start()
        Ui.Run(Sub()
                   Main.cGroupBoxClock = Color.Red
                   Program.Invoke("Ini_Data_Write")
                   Main.cGroupBoxClock = Color.Empty
                   Main.GroupBoxClock.BackColor = SystemColors.Control
                   Program.Invoke("Ini_Data_Read")
                   Assert.Equal(Color.Red.ToArgb(), Main.GroupBoxClock.BackColor.ToArgb())
               End Sub)
    End Sub

End Class
