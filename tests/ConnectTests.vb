''' <summary>The scanner on COM1: connect and read, the port list, the status poll and display.</summary>
Public Class ConnectTests

    <Fact>
    Public Sub StartFindsTheScannerOnCom1AndReadsIt()
        ' Closing first forces a fresh start, so the connect sequence runs again. The log length
        ' is read before the start, so it marks where this run's traffic begins.
        If Program.IsRunning() Then Program.Close()
        Dim log As Long = New FileInfo("scanner.log").Length
        Program.Running()
        Ui.Run(Sub()
                   Assert.Contains("Model: UBC125XLT    Firmware: Version 1.03.01", Main.Text)
                   Assert.Equal("COM1 115200", Main.TextBoxPort.Text)
                   Assert.Equal("2.59V", Main.TextBoxBatV.Text)
                   Assert.True(Main.TimerStatus.Enabled)
               End Sub)
        Assert.Contains("> CIN,500", ScannerLogSince(log))
    End Sub

    <Fact>
    Public Sub ReadButtonShowsWhatChangedOnTheScanner()
        Program.Running()
        Ui.Run(Sub()
                   Dim volume As Integer = Main.TrackBarVolume.Value
                   ' Mod 16 keeps the value in the 0 to 15 range VOL accepts, so 15 wraps to 0.
                   ' The slider is set back afterwards.
                   Main.SendCommand("VOL," & (volume + 1) Mod 16)
                   Main.ButtonReadScanner.PerformClick()
                   Assert.Equal((volume + 1) Mod 16, Main.TrackBarVolume.Value)
                   Main.TrackBarVolume.Value = volume
               End Sub)
    End Sub

    <Fact>
    Public Sub DisplayFollowsTheStatusPoll()
        Program.Running()
        Ui.Run(Sub() Main.ButtonScanBanks.PerformClick())
        ' Scan mode must show first, so that Hold is seen as a change made by the status poll.
        Assert.True(Ui.WaitFor(Function() Main.TextBoxDispLine2.Text.StartsWith("Scan") AndAlso Not Main.TextBoxDispLine1.Text.Contains("Hold")))
        Ui.Run(Sub() Main.ButtonHold.PerformClick())
        Assert.True(Ui.WaitFor(Function() Main.TextBoxDispLine1.Text.Contains("Hold") AndAlso Main.TextBoxDispLine3.Text.StartsWith("CH")))
        Assert.Equal(Color.Red, Ui.Run(Function() Main.ButtonHold.BackColor))
        Ui.Run(Sub() Main.ButtonScanBanks.PerformClick())
    End Sub

    <Fact>
    Public Sub PortWithoutScannerOrWithAnUnsupportedModelEndsInTheProgramsMessage()
        Program.Running()
        Dim silent As Process = Line("COM7", """SYSTEM:cat >/dev/null""")
        Dim other As Process = Line("COM8", "EXEC:""mono scanner/ScannerStandIn.exe BC75XLT V1 scanner-other.log""")
        Dim dialogs As Integer = Ui.Dialogs.Count
        Dim errors As Integer = Ui.Errors.Count
        Try
            Ui.Run(Sub()
                       Program.Invoke("SerialPort_Get_PortList")
                       Main.ComboBoxPortName.SelectedItem = "COM7"
                       ' Selecting a port makes the program probe it, and neither probe may leave
                       ' the port enabled.
                       Assert.False(Main.port_enabled)
                       Main.ComboBoxPortName.SelectedItem = "COM8"
                       Assert.False(Main.port_enabled)
                   End Sub)
            Dim shown As List(Of String) = Ui.Dialogs.Skip(dialogs).ToList()
            Assert.Contains(shown, Function(d) d.Contains("[ MDL ] but response was [ #ERROR#T#"))
            Assert.Equal(2, shown.Where(Function(d) d.Contains("Could Not Locate Scanner")).Count())
            Assert.Equal(errors, Ui.Errors.Count)
        Finally
            ' The Finally block kills both socat processes and removes their links even if an
            ' assertion fails. It then reselects COM1, which the final assertion expects to be
            ' enabled again.
            For Each p As Process In {silent, other}
                p.Kill()
                p.WaitForExit()
            Next
            File.Delete("COM7")
            File.Delete("COM8")
            Ui.Run(Sub() Main.ComboBoxPortName.SelectedItem = "COM1")
        End Try
        Assert.True(Ui.Run(Function() Main.port_enabled))
    End Sub

    <Fact>
    Public Sub RcOkFailsOnErrNgAnEmptyReplyAndAnotherCommandsReply()
        Program.Running()
        Dim dialogs As Integer = Ui.Dialogs.Count
        Ui.Run(Sub()
                   For Each check As String() In {({"ERR", "VOL", "100"}), ({"VOL,ERR", "VOL", "101"}), ({"CIN,NG", "CIN", "102"}), ({"", "SQL", "103"}), ({"SQL,5", "VOL", "104"})}
                       Assert.False(Main.RC_OK(check(0), check(1)))
                       ' Each failing case leaves its own rc code, 100 to 104.
                       Assert.Equal(CInt(check(2)), CInt(Program.Field("rc")))
                   Next
                   Assert.False(Main.RC_OK("", "STS"))
                   Assert.False(Main.RC_OK("VOL,5", "GLG"))
                   Assert.True(Main.RC_OK("VOL,5", "VOL"))
               End Sub)
        Dim shown As List(Of String) = Ui.Dialogs.Skip(dialogs).ToList()
        ' The checks are on the fourth and fifth new dialogs, which carry rc codes 103 and 104.
        Assert.Equal(5, shown.Count)
        Assert.Contains("RC104>Command sent was [ VOL ] but response was [ SQL,5 ]", shown(4))
        Assert.Contains("RC103>Command sent was [ SQL ] but response was [ !There was no response received! ]", shown(3))
    End Sub

    ''' <summary>Starts socat with a pty linked as the given COM name in the working folder.</summary>
    Private Function Line(ByVal port As String, ByVal other As String) As Process
        ' With raw and echo=0, bytes pass unchanged and nothing is echoed back to the sender.
        Dim socat As Process = Process.Start(New ProcessStartInfo("socat", "PTY,link=" & port & ",raw,echo=0 " & other) With {.UseShellExecute = False})
        ' socat creates the link on its own, so the test waits up to 10 seconds for it to appear.
        Assert.True(SpinWait.SpinUntil(Function() File.Exists(port), 10000))
        Return socat
    End Function

    Private Function ScannerLogSince(ByVal offset As Long) As String
        Using stream As New FileStream("scanner.log", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            stream.Seek(offset, SeekOrigin.Begin)
            Return New StreamReader(stream).ReadToEnd()
        End Using
    End Function

End Class
