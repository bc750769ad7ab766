''' <summary>Start-up and shut-down: settings file, run log, notepad file, status page.</summary>
Public Class StartupTests

    <Fact>
    Public Sub StartWithoutIniRunsOnDefaultsAndCloseWritesIt()
        ' Any running program is closed before the settings file is deleted, because the close
        ' writes that file and would otherwise recreate it before this start.
        If Program.IsRunning() Then Program.Close()
        File.Delete(FormMain.ini_file)
        Running()
        Ui.Run(Sub()
                   ' Failed asserts inside Ui.Run are thrown on the program's thread and come back
                   ' to the test as an InvalidOperationException.
                   Assert.Equal(FormMain.default_status_tick, Main.TimerStatus.Interval)
                   Assert.Equal(500, Main.number_scan_channels)
                   Assert.Equal("AUTO", Main.scan_banks_mod(500))
               End Sub)
        Program.Close()
        ' The close writes a settings file even though this start found none.
        Assert.Contains("ini_timer_status_tick=300", File.ReadAllText(FormMain.ini_file))
        ' This start reads the file the close just wrote, so the colours checked here come from
        ' that file.
        Running()
        Ui.Run(Sub()
                   Assert.Equal(SystemColors.ActiveCaption.ToArgb(), Main.MenuStripMain.BackColor.ToArgb())
                   Assert.Equal(Color.Orange.ToArgb(), Main.GroupBoxDisplay.BackColor.ToArgb())
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangedSettingsSurviveCloseAndRestart()
        Running()
        Ui.Run(Sub()
                   Main.ColorDialog1.Color = Color.Yellow
                   ' ColorDialog1 is preset to yellow before the right-click handler runs, and the
                   ' restart below expects the clock box to come back yellow.
                   Program.Invoke("GroupBoxClock_Mouse_Click", Main, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                   Main.ToolStripMenuItemOptions.PerformClick()
                   My.MyProject.Forms.FormOptions.CheckBoxNotepadGMT.Checked = True
                   My.MyProject.Forms.FormOptions.ButtonClose.PerformClick()
               End Sub)
        Program.Close()
        ' A port listed before COM1 that opens nothing: the last port used is tried first.
        Process.Start("ln", "-s missing COM0").WaitForExit()
        Try
            Running()
            Ui.Run(Sub()
                       Assert.Equal(Color.Yellow.ToArgb(), Main.GroupBoxClock.BackColor.ToArgb())
                       Assert.True(Main.notepad_gmt_log)
                       Assert.Equal("COM1", DirectCast(Program.Field("port_list"), String())(1))
                       ' The stored colour, the displayed colour and the GMT flag are all put back
                       ' so later tests do not start with these changes.
                       Main.cGroupBoxClock = SystemColors.Control
                       Main.GroupBoxClock.BackColor = SystemColors.Control
                       Main.notepad_gmt_log = False
                   End Sub)
        Finally
            ' The link is removed in Finally, so a failed start or assert does not leave COM0
            ' behind for other tests.
            File.Delete("COM0")
        End Try
    End Sub

    <Fact>
    Public Sub RunLogOverItsSizeIsDeletedAtTheNextStartWhenDeleteIsAnswered()
        Running()
        Assert.Contains("Startup of", File.ReadAllText(FormMain.log_file))
        ' 5 * 1024 * 1024 = 5,242,880 '~' characters are added to the run log.
        File.AppendAllText(FormMain.log_file, New String("~"c, 5 * 1024 * 1024))
        ' The count is taken first, so Skip checks only the dialogs this close opens.
        Dim dialogs As Integer = Ui.Dialogs.Count
        ' AnswerDialogs clicks the button whose text matches Answer, ignoring '&' and case;
        ' Finally restores "OK" even if Close throws.
        Ui.Answer = "Delete"
        Try
            Program.Close()
        Finally
            Ui.Answer = "OK"
        End Try
        Assert.Contains(Ui.Dialogs.Skip(dialogs), Function(d) d.StartsWith("Delete Runlog File"))
        Dim log As String = File.ReadAllText(FormMain.log_file)
        ' The shutdown line is searched for after the last '~', which shows the close still
        ' appended to the oversized log.
        Assert.Contains("Shutdown of", log.Substring(log.LastIndexOf("~"c)))
        Running()
        ' The padding is gone only after the next start.
        Assert.DoesNotContain("~~~~", File.ReadAllText(FormMain.log_file))
    End Sub

    <Fact>
    Public Sub NotepadFileGetsTheStartupAndShutdownLines()
        If Program.IsRunning() Then Program.Close()
        File.WriteAllText(FormMain.note_file, "kept" & vbCrLf)
        Running()
        Program.Close()
        Dim lines As String() = File.ReadAllLines(FormMain.note_file)
        ' A leading byte-order mark, if one was written, is dropped before the kept line is
        ' compared.
        Assert.Equal("kept", lines(0).TrimStart(ChrW(&HFEFF)))
        Assert.Matches("^\d\d/\d\d/\d{4},\d\d:\d\d:\d\d,(LCL|GMT),.*,Startup$", lines(1))
        Assert.Matches("^\d\d/\d\d/\d{4},\d\d:\d\d:\d\d,(LCL|GMT),.*,Shutdown \(max=\d+,min=\d+\)$", lines(2))
        Running()
    End Sub

    <Fact>
    Public Sub StatusPageIsWrittenAtStartAndRewrittenWhenTheFrequencyChanges()
        Running()
        Program.Close()
        ' Only the enable key: the page's refresh, sizes and colours take their defaults.
        File.WriteAllText(FormMain.ini_file, "ini_ftp_html_file_enable=True" & vbCrLf)
        ' Deleting the page ensures that the page read next was written by this start.
        File.Delete("ScannerFTP.html")
        Running()
        Dim page As String = File.ReadAllText("ScannerFTP.html")
        Assert.Contains("Freq: 0000.0000 MHz", page)
        Assert.Matches("<meta http-equiv=""refresh"" content=""[1-9]\d*"">", page)
        Assert.Equal(5, Regex.Matches(page, "font-size:\d+px").Count)
        Assert.NotEqual(Regex.Match(page, "background-color: (rgb\(.*?\))").Groups(1).Value, Regex.Match(page, "body {color: (rgb\(.*?\))").Groups(1).Value)
        Dim tune As FormDirectFreqInput = Nothing
        Try
            For Each frequency As String In {"146.52", "146.55"}
                Ui.Run(Sub()
                           ' Squelch is toggled and the direct-input form is shown only on the
                           ' first pass; later passes reuse it.
                           If tune Is Nothing Then Main.ButtonSquelchOnOff.PerformClick() : tune = My.MyProject.Forms.FormDirectFreqInput : tune.Show()
                           tune.TextBoxFreqInput.Text = frequency
                           tune.ButtonFreqEnter.PerformClick()
                       End Sub)
                ' "146.52" is expected as "Freq: 0146.5200 MHz", padded to four digits on each
                ' side like the default "0000.0000".
                Assert.True(Ui.WaitFor(Function() File.ReadAllText("ScannerFTP.html").Contains("Freq: 0" & frequency & "00 MHz")))
            Next
        Finally
            Ui.Run(Sub()
                       ' Cleanup turns the page off, toggles squelch back, closes the input form
                       ' and restarts bank scanning.
                       Main.ftp_html_file_enable = False
                       If tune IsNot Nothing Then Main.ButtonSquelchOnOff.PerformClick() : tune.Close()
                       Main.ButtonScanBanks.PerformClick()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub BatterySplashClosesByItsTimer()
        Running()
        Ui.Run(Sub()
                   Main.TimerBatMeterSplash.Start()
                   My.MyProject.Forms.DialogBattery.Show()
               End Sub)
        ' The backing field m_DialogBattery is read rather than the DialogBattery property, which
        ' would create a new form once the old one is disposed.
        Assert.True(Ui.WaitFor(Function() My.MyProject.Forms.m_DialogBattery.IsDisposed, 10))
        ' The splash timer is stopped so it does not keep ticking into later tests.
        Ui.Run(Sub() Main.TimerBatMeterSplash.Stop())
    End Sub

End Class
