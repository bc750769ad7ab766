''' <summary>The audio recorder: the WAV files it writes and the automatic split on reception.</summary>
Public Class AudioTests

    <Fact>
    Public Sub RecordPauseStopWritesAValidWavFile()
        Program.Running()
        ' The file is named after what the first status poll reads.
        Assert.True(Ui.WaitFor(Function() Main.current_channel IsNot Nothing))
        Dim clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Ui.Run(Sub()
                   Main.ButtonRecord.PerformClick()
                   Assert.StartsWith("Recording", Main.LabelAudioStatus.Text)
               End Sub)
        Threading.Thread.Sleep(1000)
        Ui.Run(Sub() Main.ButtonPause.PerformClick())
        Dim recorded As Long = clock.ElapsedMilliseconds
        Threading.Thread.Sleep(1500)
        Dim file As String = Nothing, rate As Integer
        Ui.Run(Sub()
                   Assert.Equal("Recording Paused", Main.LabelAudioStatus.Text)
                   Main.ButtonStop.PerformClick()
                   Assert.Equal("Stopped", Main.LabelAudioStatus.Text)
                   file = Main.audio_file
                   rate = Main.sample_frequency
               End Sub)
        Assert.EndsWith(".wav", file)
        Dim frames As Long = AssertValidWav(file, rate)
        ' Silence arrives as the time passes, and none while paused.
        Assert.InRange(frames, recorded * rate \ 4000, (recorded + 300) * rate \ 1000)
    End Sub

    <Fact>
    Public Sub AutoSplitStartsANewFileForANewFrequencyWhileTheSquelchIsOpen()
        Program.Running()
        Dim first As String = Nothing, second As String = Nothing, rate As Integer
        Ui.Run(Sub()
                   ' The status poll stays off, so only these receptions reach the recorder.
                   Main.TimerStatus.Stop()
                   Main.scanner_status_allowed = False
                   If Main.recording_flag Then Main.ButtonStop.PerformClick()
                   ' Nor does the notepad, whose logging on reception reads the scanner again.
                   Main.notepad_auto_log = False
                   Main.notepad_auto_save = False
                   Main.CheckBoxAutoSplit.Checked = True
                   Main.CheckBoxAutoPause.Checked = False
                   Main.CheckBoxAutoRecord.Checked = False
                   Reception("01460000", "0")
                   Main.ButtonRecord.PerformClick()
                   first = Main.audio_file
                   Reception("01460000", "0")
                   Assert.Equal(first, Main.audio_file)
                   Reception("01460050", "1")
                   Assert.Equal(first, Main.audio_file)
                   Reception("01460050", "0")
                   second = Main.audio_file
                   Assert.True(Main.recording_flag)
                   Main.ButtonStop.PerformClick()
                   Main.CheckBoxAutoSplit.Checked = False
                   rate = Main.sample_frequency
                   Main.scanner_status_allowed = True
                   Main.TimerStatus.Start()
               End Sub)
        Assert.NotEqual(first, second)
        Assert.Contains("01460050", second)
        AssertValidWav(first, rate)
    End Sub

    ''' <summary>A GLG reply with the squelch open (mute "0") or closed, as the status poll reads it.</summary>
    Private Sub Reception(ByVal frequency As String, ByVal mute As String)
        Main.scanner_reception_status = "GLG," & frequency & ",FM,0,0,,,," & If(mute = "0", "1", "0") & "," & mute & ",,"
        Program.Invoke("Convert_GLG_to_Display_Data")
    End Sub

    ''' <summary>Checks the RIFF/WAVE header of a closed 24-bit stereo file; returns its frames.</summary>
    Private Function AssertValidWav(ByVal file As String, ByVal rate As Integer) As Long
        Dim bytes As Byte() = IO.File.ReadAllBytes(file)
        Dim ascii As Text.Encoding = Text.Encoding.ASCII
        Assert.Equal("RIFF", ascii.GetString(bytes, 0, 4))
        Assert.Equal(bytes.Length - 8, BitConverter.ToInt32(bytes, 4))
        Assert.Equal("WAVEfmt ", ascii.GetString(bytes, 8, 8))
        Assert.Equal(1, BitConverter.ToInt16(bytes, 20))
        Assert.Equal(2, BitConverter.ToInt16(bytes, 22))
        Assert.Equal(rate, BitConverter.ToInt32(bytes, 24))
        Assert.Equal(rate * 6, BitConverter.ToInt32(bytes, 28))
        Assert.Equal(24, BitConverter.ToInt16(bytes, 34))
        Assert.Equal("data", ascii.GetString(bytes, 36, 4))
        Assert.Equal(bytes.Length - 44, BitConverter.ToInt32(bytes, 40))
        Assert.Equal(0, (bytes.Length - 44) Mod 6)
        Return (bytes.Length - 44) \ 6
    End Function

End Class
